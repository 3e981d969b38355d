Imports System.Data
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H05画
    Inherits System.Web.UI.Page

    'A1501 2020/12/08 CSV複数選択の対応--------------------------START------

    '**共通 Page_Load （明細形式）-------------------------------------------------
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' W_Dctrl and data are declared As Object so the focus loop at the end can read Controls,
        ' Visible, ReadOnly and Focus through late binding, whatever type of control it meets.
        Dim W_Dctrl As Object
        Dim data As Object

        ' The session item Param holds the context object pm. Every g-variable below is copied
        ' from it, so the rest of the page reads those fields rather than the session.
        If Session.Item("Param") Is Nothing Then
            ' Response.Redirect with one argument ends the request, so the lines below run only
            ' when the session holds Param.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            '自メニュー会社フォルダ番号取得
            pm = Session.Item("Param")
        End If
        ' These copies run on every request, postbacks included. The key below and the SQL built
        ' in Sql_Select_Set therefore always follow the current session context, not a value kept
        ' from an earlier request.
        guserid = pm.guserid
        ' The prefecture and insurer numbers are formatted with "d2", "d3", "00" and "000" further
        ' down. Those are integer format strings, so these two fields hold whole numbers, not
        ' text.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' gﾈﾝｹﾞﾂ and gﾈﾝﾄﾞ are formatted with date patterns ("yyyyMM", "yyyy", "yyyy/MM/dd"), so
        ' both hold dates. Only their year and month parts reach the key.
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

        ' Builds the record key from year, year-month, prefecture, insurer and division. For
        ' example, year 2019, month 201904, prefecture 1, insurer 301 and division 5 give
        ' "2019"+"201904"+"01"+"301"+"05" = "20192019040130105". Each padded part has a fixed
        ' width only while its number stays within that many digits.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'ｾｯｼｮﾝからMAX_KEYを取得
        If Session.Item("UpdChk") IsNot Nothing Then
            ' If the session has no UpdChk, gupdchk keeps its previous value.
            gupdchk = Session.Item("UpdChk")
        End If

        '1回目取得
        If IsPostBack = False Then
            '確認ダイアログの作成
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            'ロックされていたら、更新ボタン無し、確認ダイアログ無し
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            '年度
            NENDO.ReadOnly = True
            ' NENDO is hidden but still filled below, so the year stays on the page.
            NENDO.Visible = False
            '非数値項目（Label型）は入力不可
            H001801.ReadOnly = True
            ' The 18-row boxes and H0188 are read-only, yet they still get the select-on-focus
            ' attribute below.
            H001802.ReadOnly = True
            ' The 17 boxes of the 18-row group (H001801 to H001817) are made read-only. Their
            ' values can only come from the record that Data_Set reads and Gamen_Set shows.
            H001803.ReadOnly = True
            H001804.ReadOnly = True
            H001805.ReadOnly = True
            H001806.ReadOnly = True
            H001807.ReadOnly = True
            H001808.ReadOnly = True
            H001809.ReadOnly = True
            H001810.ReadOnly = True
            H001811.ReadOnly = True
            H001812.ReadOnly = True
            H001813.ReadOnly = True
            H001814.ReadOnly = True
            H001815.ReadOnly = True
            H001816.ReadOnly = True
            H001817.ReadOnly = True


            ' H0188 is a single field outside the 17-column grid and is locked in the same way as
            ' the 18-row boxes.
            H0188.ReadOnly = True


            'テキストボックス内容（属性）を追加
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Selecting the whole value on focus lets typing replace a figure instead of appending
            ' to it.
            H001101.Attributes.Add("onfocus", "this.select();")
            ' Attributes added to a WebControl are kept in view state, so they still apply on
            ' later postbacks. That is why it is enough to add them inside the IsPostBack = False
            ' block. The order runs through the eight rows 11 to 18 for column 01, then for column
            ' 02, and so on up to column 17.
            H001201.Attributes.Add("onfocus", "this.select();")
            H001301.Attributes.Add("onfocus", "this.select();")
            H001401.Attributes.Add("onfocus", "this.select();")
            H001501.Attributes.Add("onfocus", "this.select();")
            H001601.Attributes.Add("onfocus", "this.select();")
            H001701.Attributes.Add("onfocus", "this.select();")
            H001801.Attributes.Add("onfocus", "this.select();")
            H001102.Attributes.Add("onfocus", "this.select();")
            H001202.Attributes.Add("onfocus", "this.select();")
            H001302.Attributes.Add("onfocus", "this.select();")
            H001402.Attributes.Add("onfocus", "this.select();")
            H001502.Attributes.Add("onfocus", "this.select();")
            H001602.Attributes.Add("onfocus", "this.select();")
            H001702.Attributes.Add("onfocus", "this.select();")
            H001802.Attributes.Add("onfocus", "this.select();")
            H001103.Attributes.Add("onfocus", "this.select();")
            H001203.Attributes.Add("onfocus", "this.select();")
            H001303.Attributes.Add("onfocus", "this.select();")
            H001403.Attributes.Add("onfocus", "this.select();")
            H001503.Attributes.Add("onfocus", "this.select();")
            H001603.Attributes.Add("onfocus", "this.select();")
            H001703.Attributes.Add("onfocus", "this.select();")
            H001803.Attributes.Add("onfocus", "this.select();")
            H001104.Attributes.Add("onfocus", "this.select();")
            H001204.Attributes.Add("onfocus", "this.select();")
            H001304.Attributes.Add("onfocus", "this.select();")
            H001404.Attributes.Add("onfocus", "this.select();")
            H001504.Attributes.Add("onfocus", "this.select();")
            H001604.Attributes.Add("onfocus", "this.select();")
            H001704.Attributes.Add("onfocus", "this.select();")
            H001804.Attributes.Add("onfocus", "this.select();")
            H001105.Attributes.Add("onfocus", "this.select();")
            H001205.Attributes.Add("onfocus", "this.select();")
            H001305.Attributes.Add("onfocus", "this.select();")
            H001405.Attributes.Add("onfocus", "this.select();")
            H001505.Attributes.Add("onfocus", "this.select();")
            H001605.Attributes.Add("onfocus", "this.select();")
            H001705.Attributes.Add("onfocus", "this.select();")
            H001805.Attributes.Add("onfocus", "this.select();")
            H001106.Attributes.Add("onfocus", "this.select();")
            H001206.Attributes.Add("onfocus", "this.select();")
            H001306.Attributes.Add("onfocus", "this.select();")
            H001406.Attributes.Add("onfocus", "this.select();")
            H001506.Attributes.Add("onfocus", "this.select();")
            H001606.Attributes.Add("onfocus", "this.select();")
            H001706.Attributes.Add("onfocus", "this.select();")
            H001806.Attributes.Add("onfocus", "this.select();")
            H001107.Attributes.Add("onfocus", "this.select();")
            H001207.Attributes.Add("onfocus", "this.select();")
            H001307.Attributes.Add("onfocus", "this.select();")
            H001407.Attributes.Add("onfocus", "this.select();")
            H001507.Attributes.Add("onfocus", "this.select();")
            H001607.Attributes.Add("onfocus", "this.select();")
            H001707.Attributes.Add("onfocus", "this.select();")
            H001807.Attributes.Add("onfocus", "this.select();")
            H001108.Attributes.Add("onfocus", "this.select();")
            H001208.Attributes.Add("onfocus", "this.select();")
            H001308.Attributes.Add("onfocus", "this.select();")
            H001408.Attributes.Add("onfocus", "this.select();")
            H001508.Attributes.Add("onfocus", "this.select();")
            H001608.Attributes.Add("onfocus", "this.select();")
            H001708.Attributes.Add("onfocus", "this.select();")
            H001808.Attributes.Add("onfocus", "this.select();")
            H001109.Attributes.Add("onfocus", "this.select();")
            H001209.Attributes.Add("onfocus", "this.select();")
            H001309.Attributes.Add("onfocus", "this.select();")
            H001409.Attributes.Add("onfocus", "this.select();")
            H001509.Attributes.Add("onfocus", "this.select();")
            H001609.Attributes.Add("onfocus", "this.select();")
            H001709.Attributes.Add("onfocus", "this.select();")
            H001809.Attributes.Add("onfocus", "this.select();")
            H001110.Attributes.Add("onfocus", "this.select();")
            H001210.Attributes.Add("onfocus", "this.select();")
            H001310.Attributes.Add("onfocus", "this.select();")
            H001410.Attributes.Add("onfocus", "this.select();")
            H001510.Attributes.Add("onfocus", "this.select();")
            H001610.Attributes.Add("onfocus", "this.select();")
            H001710.Attributes.Add("onfocus", "this.select();")
            H001810.Attributes.Add("onfocus", "this.select();")
            H001111.Attributes.Add("onfocus", "this.select();")
            H001211.Attributes.Add("onfocus", "this.select();")
            H001311.Attributes.Add("onfocus", "this.select();")
            H001411.Attributes.Add("onfocus", "this.select();")
            H001511.Attributes.Add("onfocus", "this.select();")
            H001611.Attributes.Add("onfocus", "this.select();")
            H001711.Attributes.Add("onfocus", "this.select();")
            H001811.Attributes.Add("onfocus", "this.select();")
            H001112.Attributes.Add("onfocus", "this.select();")
            H001212.Attributes.Add("onfocus", "this.select();")
            H001312.Attributes.Add("onfocus", "this.select();")
            H001412.Attributes.Add("onfocus", "this.select();")
            H001512.Attributes.Add("onfocus", "this.select();")
            H001612.Attributes.Add("onfocus", "this.select();")
            H001712.Attributes.Add("onfocus", "this.select();")
            H001812.Attributes.Add("onfocus", "this.select();")
            H001113.Attributes.Add("onfocus", "this.select();")
            H001213.Attributes.Add("onfocus", "this.select();")
            H001313.Attributes.Add("onfocus", "this.select();")
            H001413.Attributes.Add("onfocus", "this.select();")
            H001513.Attributes.Add("onfocus", "this.select();")
            H001613.Attributes.Add("onfocus", "this.select();")
            H001713.Attributes.Add("onfocus", "this.select();")
            H001813.Attributes.Add("onfocus", "this.select();")
            H001114.Attributes.Add("onfocus", "this.select();")
            H001214.Attributes.Add("onfocus", "this.select();")
            H001314.Attributes.Add("onfocus", "this.select();")
            H001414.Attributes.Add("onfocus", "this.select();")
            H001514.Attributes.Add("onfocus", "this.select();")
            H001614.Attributes.Add("onfocus", "this.select();")
            H001714.Attributes.Add("onfocus", "this.select();")
            H001814.Attributes.Add("onfocus", "this.select();")
            H001115.Attributes.Add("onfocus", "this.select();")
            H001215.Attributes.Add("onfocus", "this.select();")
            H001315.Attributes.Add("onfocus", "this.select();")
            H001415.Attributes.Add("onfocus", "this.select();")
            H001515.Attributes.Add("onfocus", "this.select();")
            H001615.Attributes.Add("onfocus", "this.select();")
            H001715.Attributes.Add("onfocus", "this.select();")
            H001815.Attributes.Add("onfocus", "this.select();")
            H001116.Attributes.Add("onfocus", "this.select();")
            H001216.Attributes.Add("onfocus", "this.select();")
            H001316.Attributes.Add("onfocus", "this.select();")
            H001416.Attributes.Add("onfocus", "this.select();")
            H001516.Attributes.Add("onfocus", "this.select();")
            H001616.Attributes.Add("onfocus", "this.select();")
            H001716.Attributes.Add("onfocus", "this.select();")
            H001816.Attributes.Add("onfocus", "this.select();")
            H001117.Attributes.Add("onfocus", "this.select();")
            H001217.Attributes.Add("onfocus", "this.select();")
            H001317.Attributes.Add("onfocus", "this.select();")
            H001417.Attributes.Add("onfocus", "this.select();")
            H001517.Attributes.Add("onfocus", "this.select();")
            H001617.Attributes.Add("onfocus", "this.select();")
            H001717.Attributes.Add("onfocus", "this.select();")
            H001817.Attributes.Add("onfocus", "this.select();")

            ' H0188 gets the same select-on-focus behaviour as the grid boxes, even though it is
            ' read-only.
            H0188.Attributes.Add("onfocus", "this.select();")

            '年度 テキスト編集
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")


            '画面中央の見出し
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険事務従事職員数調（国民健康保険組合）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険事務従事職員数調（国民健康保険組合）"
            End If


            '都道府県品名
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The zero-padded code goes into the condition without quotes.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            '個人事業所品名
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' HCD.Text is the insurer number padded to three digits, for example 45 becomes "045".
            ' The condition passed to cm.Refer is then "HCD = 045", with the padded text and no
            ' quotes, and the returned name fills HNM.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'DB取得　項目移送   
            '主処理
            Call Data_Set()

            '***  登録準備
            For Each W_Dctrl In Page.Controls
                ' Only the direct children of each top-level page control are examined. A text box
                ' nested one level deeper is never considered for focus.
                For Each data In W_Dctrl.Controls
                    ' The type check compares the full type name as a string. A control derived
                    ' from TextBox has a different name and is skipped.
                    If data.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        ' VB's And evaluates both sides, but the type check above already limits
                        ' this line to TextBox controls, so reading ReadOnly is always valid here.
                        If data.Visible = True And data.ReadOnly = False Then
                            ' Focus runs only on a box that is both visible and editable. The
                            ' hidden NENDO and the locked 18-row boxes and H0188 can never be
                            ' chosen.
                            data.Focus()
                            ' Exit For leaves only the inner loop. The outer loop goes on, so
                            ' Focus can run once for each top-level container that has an editable
                            ' visible box.
                            Exit For
                        End If
                    End If

                Next
            Next
        End If
    End Sub

    '***データセット(排他制御の時)
    Private Function Data_Set() As Boolean
        ' dr starts as Nothing so the Catch can tell whether ExecuteSql2 returned a reader before
        ' the failure.
        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String = ""
        ' db1 is a new connection wrapper owned by this overload. It connects and disconnects
        ' here, unlike the overload that takes a caller's connection.
        Dim db1 As New OdbcDbIf   'OdbcDbIf
        ' The result stays False unless every step in the Try finishes. It becomes True only after
        ' the reader is released.
        Data_Set = False

        '人員のSQL（共済短期分）
        SQL = Sql_Select_Set() 'SQL文取得

        Try
            ' Both connecting overloads of this page use the data source name "kokuho".
            db1.Connect("kokuho")
            ' The SELECT text comes from Sql_Select_Set, so the row is picked by year, prefecture
            ' and insurer from the session, as filtered there.
            dr = db1.ExecuteSql2(SQL, -1)
            '取得したデータを予算項目に移送
            If dr.HasRows Then
                ' Only the first row is read and passed to Gamen_Set, and any further rows are
                ' ignored. If no row matches, no control is filled from the database, but the
                ' function still returns True because no exception occurred.
                dr.Read()
                Call Gamen_Set(dr)
            End If
            ''リソース開放
            db1.Disconnect
            dr.Dispose
            ' A True result means the read finished without error. It does not mean a row was
            ' found.
            Data_Set = True
        Catch ex As Exception
            ' Errors are shown to the user rather than rethrown, and the function returns False.
            Call JMsgBox("Data_Set", ex.Message)
            ' dr is still Nothing if Connect or ExecuteSql2 threw, hence the check before
            ' disposing it.
            If dr IsNot Nothing Then dr.Dispose()
            db1.Disconnect()
        End Try
    End Function

    '***データセット
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' The reader is released in both the normal path and the Catch, and the connection is left
        ' open for the caller.
        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String = ""

        ' The result becomes True only after the row, if any, has been moved into the controls and
        ' the reader released.
        Data_Set = False
        '関数名格納

        Dim W_FUNCTION As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '人員のSQL（共済短期分）
        SQL = Sql_Select_Set() 'SQL文取得

        ' Any failure inside this block is logged and then passed up to the caller.
        Try
            ' The caller owns the connection; this overload neither opens nor closes it.
            dr = db.ExecuteSql2(SQL, -1)
            '取得したデータを予算項目に移送
            If dr.HasRows Then
                ' As in the connecting overload, at most one row is read and an empty result is
                ' not an error.
                dr.Read()
                Call Gamen_Set(dr)
            End If
            ''リソース開放

            dr.Dispose

            ' Reached only when ExecuteSql2 and Gamen_Set both succeeded.
            Data_Set = True
        Catch ex As Exception
            ' The client address and browser name plus version fill the first two slots of
            ' cm.ErrorLogMessageFormat. The user id, page name "H05画", method name, exception
            ' source and message fill the rest, in that order.
            Dim strUsrIpAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strUsrBrowser As String = Request.Browser.Browser + Request.Browser.Version
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strUsrIpAddress, strUsrBrowser,
                                    guserid, "H05画", W_FUNCTION, ex.Source, ex.Message))
            ' The reader is released before the rethrow, because the caller only receives the
            ' exception and has no access to dr.
            If dr IsNot Nothing Then dr.Dispose()
            ' After logging, the exception is rethrown so the caller can roll back its own work.
            Throw (ex)
        End Try
    End Function

    '***データ更新(排他制御の時)
    Private Function Data_Update() As Boolean
        ' This overload manages its own connection and transaction from start to finish, and
        ' reports failure through a message box and a False result.
        Dim SQL As String = ""
        Dim db1 As New OdbcDbIf
        ' AutoTrn is set to True just before BeginTransaction. If Connect itself throws, the Catch
        ' skips both the rollback and the Disconnect.
        Dim AutoTrn As Boolean = False 'トランザクションを使っているかのフラグ
        ' The result stays False on every path except the successful commit.
        Data_Update = False

        '更新条件カウントが０だったらエラー

        '新しくタイムスタンプ取得
        Dim W_TimeStamp As DateTime = DateTime.Now
        ' The new stamp is the 19-character date-time plus the millisecond count, padded to three
        ' digits. Because milliseconds always add three digits, the string is at least 20 characters
        ' and Substring(0, 20) cannot fail. Only the first millisecond digit survives: 457 ms
        ' appends "457", and the cut keeps "4".
        gupdchk(0) = W_TimeStamp.ToString("yyyy/MM/dd HH:mm:ss") & W_TimeStamp.Millisecond.ToString("000")
        ' gupdchk(0) now holds the candidate stamp. Sql_Update_Set_01 is built after this line, so
        ' it can read the new value alongside the old one in gupdchk(1).
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'データベースコネクト（会社フォルダは手動 ）
            db1.Connect("kokuho")
            'トランザクションスタート
            AutoTrn = True
            ' The update and its row-count check run inside one transaction, so a zero-row result
            ' can be undone as a whole.
            db1.BeginTransaction()
            ' SQL作成
            SQL = Sql_Update_Set_01()   '（明細形式）
            '更新
            '''''''''''''''''''''Upd_Chk''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If db1.ExecuteSql5(SQL, -1) = 0 Then
                ' An update that touches no rows is treated as another user having saved first.
                ' The transaction is rolled back in the Catch below.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            '''''''''''''''''''''Upd_Chk''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'コミット
            db1.CommitTransaction()
            'データベースDisConnect
            db1.Disconnect()
            '戻り値
            '成功

            gupdchk(1) = gupdchk(0)
            ' The confirmed stamp in gupdchk(1) and the session copy are replaced only after the
            ' commit succeeds, so a failed save leaves both holding the previous stamp.
            Session.Item("UpdChk") = gupdchk

            ' True is returned only after the commit, the disconnect and the session update have
            ' all succeeded.
            Data_Update = True
        Catch ex As Exception
            'ロールバック
            If AutoTrn = True Then
                ' The rollback runs for any exception after the transaction started, including the
                ' zero-row check above. The connection is then closed here, because the
                ' normal-path Disconnect was skipped.
                db1.RollbackTransaction()
                'データベースDisConnect
                db1.Disconnect()
            End If
            ' Shows the error and returns False, so the caller can tell that the save did not
            ' happen.
            Call JMsgBox("Data_Updatet", ex.Message)
            ' Exit Function leaves with the current result, which is still False, because it was
            ' assigned True only at the end of the Try.
            Exit Function
        End Try
    End Function

    '***データ更新(入力項目の集計、連動項目)
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        ' The caller supplies the open connection and any transaction. This overload neither
        ' commits nor rolls back, and reports failure only by rethrowing.
        Dim SQL As String = ""
        ' The result is True only on success; on failure the function throws and returns no value.
        Data_Update = False

        '関数名格納

        Dim W_FUNCTION As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '新しくタイムスタンプ取得
        Dim W_TimeStamp As DateTime = DateTime.Now
        ' The stamp is built the same way as in the overload without a connection: 19 characters
        ' plus the first millisecond digit.
        gupdchk(0) = W_TimeStamp.ToString("yyyy/MM/dd HH:mm:ss") & W_TimeStamp.Millisecond.ToString("000")
        ' The new stamp is placed in gupdchk(0) before Sql_Update_Set_01 runs, so the SQL built
        ' next can use it.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' Both the zero-row check and any database error lead to the same Catch, which logs and
        ' rethrows.
        Try

            ' SQL作成
            SQL = Sql_Update_Set_01()   '（明細形式）
            '更新
            '''''''''''''''''''''Upd_Chk''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If db.ExecuteSql5(SQL, -1) = 0 Then
                ' The Catch below logs this zero-row case like any other error and then rethrows
                ' it, leaving the rollback to the caller.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            '''''''''''''''''''''Upd_Chk''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            gupdchk(1) = gupdchk(0)
            ' The confirmed stamp and the session copy are updated here, while the caller's
            ' transaction may still be open. Whether the change is kept depends on the caller
            ' committing.
            Session.Item("UpdChk") = gupdchk

            ' Reached only when the update touched at least one row.
            Data_Update = True
            '例外キャッチ

        Catch ex As Exception
            ' The log entry has the same shape as in Data_Set(db): address, browser, user id, page
            ' name, method name, exception source and message.
            Dim strUsrIpAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strUsrBrowser As String = Request.Browser.Browser + Request.Browser.Version
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strUsrIpAddress, strUsrBrowser,
                                    guserid, "H05画", W_FUNCTION, ex.Source, ex.Message))
            ' The same exception object is rethrown, so the caller sees the original message,
            ' including the zero-row one.
            Throw (ex)
        End Try
    End Function

    'A1501 2020/12/08 CSV複数選択の対応--------------------------END------

    '***SQL文取得
    Private Function Sql_Select_Set() As String
        ' The statement is built by appending to one string, and each field after the first starts
        ' with a comma.
        Dim SQL As String = ""

        ' The finished text selects one record from HENY06 for the session's year, prefecture and
        ' insurer.
        SQL = "select "


        ' Every column is aliased with a tb1_ prefix. Renaming an alias changes the names the
        ' reader exposes.
        SQL += " tb1.NENDO as tb1_NENDO"
        ' NENDO, TCD and HCD are the key columns and are read back along with the figures.
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        ' The figures form eight groups, 11 through 18, of 17 columns each: 136 grid fields,
        ' matching the 136 text boxes set up in Page_Load.
        SQL += ",tb1.H001101 as tb1_H001101"
        SQL += ",tb1.H001102 as tb1_H001102"
        SQL += ",tb1.H001103 as tb1_H001103"
        SQL += ",tb1.H001104 as tb1_H001104"
        SQL += ",tb1.H001105 as tb1_H001105"
        SQL += ",tb1.H001106 as tb1_H001106"
        SQL += ",tb1.H001107 as tb1_H001107"
        SQL += ",tb1.H001108 as tb1_H001108"
        SQL += ",tb1.H001109 as tb1_H001109"
        SQL += ",tb1.H001110 as tb1_H001110"
        SQL += ",tb1.H001111 as tb1_H001111"
        SQL += ",tb1.H001112 as tb1_H001112"
        SQL += ",tb1.H001113 as tb1_H001113"
        SQL += ",tb1.H001114 as tb1_H001114"
        SQL += ",tb1.H001115 as tb1_H001115"
        SQL += ",tb1.H001116 as tb1_H001116"
        SQL += ",tb1.H001117 as tb1_H001117"

        ' The second group of 17 columns; its last two digits run 01 to 17, the same as every
        ' other group.
        SQL += ",tb1.H001201 as tb1_H001201"
        SQL += ",tb1.H001202 as tb1_H001202"
        SQL += ",tb1.H001203 as tb1_H001203"
        SQL += ",tb1.H001204 as tb1_H001204"
        SQL += ",tb1.H001205 as tb1_H001205"
        SQL += ",tb1.H001206 as tb1_H001206"
        SQL += ",tb1.H001207 as tb1_H001207"
        SQL += ",tb1.H001208 as tb1_H001208"
        SQL += ",tb1.H001209 as tb1_H001209"
        SQL += ",tb1.H001210 as tb1_H001210"
        SQL += ",tb1.H001211 as tb1_H001211"
        SQL += ",tb1.H001212 as tb1_H001212"
        SQL += ",tb1.H001213 as tb1_H001213"
        SQL += ",tb1.H001214 as tb1_H001214"
        SQL += ",tb1.H001215 as tb1_H001215"
        SQL += ",tb1.H001216 as tb1_H001216"
        SQL += ",tb1.H001217 as tb1_H001217"

        ' The third group follows the same pattern.
        SQL += ",tb1.H001301 as tb1_H001301"
        SQL += ",tb1.H001302 as tb1_H001302"
        SQL += ",tb1.H001303 as tb1_H001303"
        SQL += ",tb1.H001304 as tb1_H001304"
        SQL += ",tb1.H001305 as tb1_H001305"
        SQL += ",tb1.H001306 as tb1_H001306"
        SQL += ",tb1.H001307 as tb1_H001307"
        SQL += ",tb1.H001308 as tb1_H001308"
        SQL += ",tb1.H001309 as tb1_H001309"
        SQL += ",tb1.H001310 as tb1_H001310"
        SQL += ",tb1.H001311 as tb1_H001311"
        SQL += ",tb1.H001312 as tb1_H001312"
        SQL += ",tb1.H001313 as tb1_H001313"
        SQL += ",tb1.H001314 as tb1_H001314"
        SQL += ",tb1.H001315 as tb1_H001315"
        SQL += ",tb1.H001316 as tb1_H001316"
        SQL += ",tb1.H001317 as tb1_H001317"

        ' The fourth group follows the same pattern.
        SQL += ",tb1.H001401 as tb1_H001401"
        SQL += ",tb1.H001402 as tb1_H001402"
        SQL += ",tb1.H001403 as tb1_H001403"
        SQL += ",tb1.H001404 as tb1_H001404"
        SQL += ",tb1.H001405 as tb1_H001405"
        SQL += ",tb1.H001406 as tb1_H001406"
        SQL += ",tb1.H001407 as tb1_H001407"
        SQL += ",tb1.H001408 as tb1_H001408"
        SQL += ",tb1.H001409 as tb1_H001409"
        SQL += ",tb1.H001410 as tb1_H001410"
        SQL += ",tb1.H001411 as tb1_H001411"
        SQL += ",tb1.H001412 as tb1_H001412"
        SQL += ",tb1.H001413 as tb1_H001413"
        SQL += ",tb1.H001414 as tb1_H001414"
        SQL += ",tb1.H001415 as tb1_H001415"
        SQL += ",tb1.H001416 as tb1_H001416"
        SQL += ",tb1.H001417 as tb1_H001417"

        ' The fifth group follows the same pattern.
        SQL += ",tb1.H001501 as tb1_H001501"
        SQL += ",tb1.H001502 as tb1_H001502"
        SQL += ",tb1.H001503 as tb1_H001503"
        SQL += ",tb1.H001504 as tb1_H001504"
        SQL += ",tb1.H001505 as tb1_H001505"
        SQL += ",tb1.H001506 as tb1_H001506"
        SQL += ",tb1.H001507 as tb1_H001507"
        SQL += ",tb1.H001508 as tb1_H001508"
        SQL += ",tb1.H001509 as tb1_H001509"
        SQL += ",tb1.H001510 as tb1_H001510"
        SQL += ",tb1.H001511 as tb1_H001511"
        SQL += ",tb1.H001512 as tb1_H001512"
        SQL += ",tb1.H001513 as tb1_H001513"
        SQL += ",tb1.H001514 as tb1_H001514"
        SQL += ",tb1.H001515 as tb1_H001515"
        SQL += ",tb1.H001516 as tb1_H001516"
        SQL += ",tb1.H001517 as tb1_H001517"


        ' The sixth group follows the same pattern.
        SQL += ",tb1.H001601 as tb1_H001601"
        SQL += ",tb1.H001602 as tb1_H001602"
        SQL += ",tb1.H001603 as tb1_H001603"
        SQL += ",tb1.H001604 as tb1_H001604"
        SQL += ",tb1.H001605 as tb1_H001605"
        SQL += ",tb1.H001606 as tb1_H001606"
        SQL += ",tb1.H001607 as tb1_H001607"
        SQL += ",tb1.H001608 as tb1_H001608"
        SQL += ",tb1.H001609 as tb1_H001609"
        SQL += ",tb1.H001610 as tb1_H001610"
        SQL += ",tb1.H001611 as tb1_H001611"
        SQL += ",tb1.H001612 as tb1_H001612"
        SQL += ",tb1.H001613 as tb1_H001613"
        SQL += ",tb1.H001614 as tb1_H001614"
        SQL += ",tb1.H001615 as tb1_H001615"
        SQL += ",tb1.H001616 as tb1_H001616"
        SQL += ",tb1.H001617 as tb1_H001617"

        ' The seventh group follows the same pattern.
        SQL += ",tb1.H001701 as tb1_H001701"
        SQL += ",tb1.H001702 as tb1_H001702"
        SQL += ",tb1.H001703 as tb1_H001703"
        SQL += ",tb1.H001704 as tb1_H001704"
        SQL += ",tb1.H001705 as tb1_H001705"
        SQL += ",tb1.H001706 as tb1_H001706"
        SQL += ",tb1.H001707 as tb1_H001707"
        SQL += ",tb1.H001708 as tb1_H001708"
        SQL += ",tb1.H001709 as tb1_H001709"
        SQL += ",tb1.H001710 as tb1_H001710"
        SQL += ",tb1.H001711 as tb1_H001711"
        SQL += ",tb1.H001712 as tb1_H001712"
        SQL += ",tb1.H001713 as tb1_H001713"
        SQL += ",tb1.H001714 as tb1_H001714"
        SQL += ",tb1.H001715 as tb1_H001715"
        SQL += ",tb1.H001716 as tb1_H001716"
        SQL += ",tb1.H001717 as tb1_H001717"

        ' The 18-row group feeds the boxes that Page_Load makes read-only.
        SQL += ",tb1.H001801 as tb1_H001801"
        SQL += ",tb1.H001802 as tb1_H001802"
        SQL += ",tb1.H001803 as tb1_H001803"
        SQL += ",tb1.H001804 as tb1_H001804"
        SQL += ",tb1.H001805 as tb1_H001805"
        SQL += ",tb1.H001806 as tb1_H001806"
        SQL += ",tb1.H001807 as tb1_H001807"
        SQL += ",tb1.H001808 as tb1_H001808"
        SQL += ",tb1.H001809 as tb1_H001809"
        SQL += ",tb1.H001810 as tb1_H001810"
        SQL += ",tb1.H001811 as tb1_H001811"
        SQL += ",tb1.H001812 as tb1_H001812"
        SQL += ",tb1.H001813 as tb1_H001813"
        SQL += ",tb1.H001814 as tb1_H001814"
        SQL += ",tb1.H001815 as tb1_H001815"
        SQL += ",tb1.H001816 as tb1_H001816"
        SQL += ",tb1.H001817 as tb1_H001817"


        ' H0188 stands apart from the grid and feeds the single read-only box of the same name.
        SQL += ",tb1.H0188 as tb1_H0188"

        ' UPDCHK is read together with the figures.
        SQL += ",tb1.UPDCHK as tb1_UPDCHK"
        ' The alias tb1 is used both in the column list and in the WHERE clause.
        SQL += " from HENY06 as tb1"
        ' NENDO is compared as quoted text made from gﾈﾝﾄﾞ's default string conversion. TCD and
        ' HCD are compared unquoted as plain numbers with no zero padding: prefecture 1 gives
        ' "tb1.TCD = 1".
        SQL += "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " _
             & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
             & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
             & " and  tb1.HCD between 300 and 887"
        ' The statement is closed with a semicolon before it is returned.
        SQL += ";"

        ' The returned text is used unchanged by both Data_Set overloads.
        Sql_Select_Set = SQL

    End Function
End Class
