' Backs an ASP.NET page that shows one record of figures for the fiscal year, month, prefecture,
' insurer and division held in the session parameters. Each request copies those parameters and
' the update-stamp array from the session into page fields. Only the first GET makes the numbered
' amount boxes read-only with select-on-focus, fills the heading and prefecture name, loads the
' record through Data_Set and focuses a text box. One Data_Set overload opens and closes its own
' "kokuho" connection and shows errors in a message box. The other overload and Data_Update work
' on a connection the caller owns, and they log and rethrow errors. Data_Update also writes a new
' stamp into gupdchk and the session.
Imports System.Data
Imports System.Data.Odbc

Partial Public Class H10公画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request. The session values are restored first, and the screen setup runs only
    ''' on the first GET, so on a postback the controls keep what the browser posted.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '初期処理
        Dim _ctrl As Object

        ' A missing Session("Param") is treated as an expired session. Response.Redirect with one
        ' argument ends the response, so the copies below are not reached in that case.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ    '道府県
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ        '保険者
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                        '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                            '年度
        gdiv = pm.gdiv                              '保険者区分
        gmenu = pm.gmenu                            'メニュー区分
        gikbn1 = pm.gikbn1                          '1月分     'V1.2
        gikbn2 = pm.gikbn2                          '2月分
        gikbn3 = pm.gikbn3                          '3月分
        gskbn1 = pm.gskbn1                          '1月分（賞与）
        gskbn2 = pm.gskbn2                          '2月分（賞与）
        gskbn3 = pm.gskbn3                          '3月分（賞与）　　'V1.2
        ' gchkkey is a fixed-width key of 4+6+2+3+2 = 17 characters: the fiscal year's four year
        ' digits, the year and month, then the prefecture, insurer and division numbers
        ' zero-padded. For example, prefecture 7, insurer 5 and division 1 add "07", "005" and
        ' "01".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        ' With no array in the session, gupdchk keeps its current value. Data_Update writes
        ' elements 0 and 1, so an array of at least two slots is needed by then.
        If Session("UpdChk") IsNot Nothing Then
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' The confirm prompt warns that data has not been registered. When the record is locked,
        ' the register button is hidden and the prompt is removed, since there is nothing to lose.
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            'ロックがかかっていれば、更新ボタンを押せなくする
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            '初期設定
            NENDO.Visible = False
            ' The amount boxes become display-only. Text003 and H0081 get the select-on-focus
            ' handler below but are not in this list.
            H0111.ReadOnly = True
            H0112.ReadOnly = True
            H0113.ReadOnly = True
            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0123.ReadOnly = True

            H0131.ReadOnly = True
            H0132.ReadOnly = True
            H0133.ReadOnly = True
            H0134.ReadOnly = True
            H0135.ReadOnly = True

            H0161.ReadOnly = True
            H0162.ReadOnly = True

            H0211.ReadOnly = True
            H0212.ReadOnly = True
            H0213.ReadOnly = True
            H0221.ReadOnly = True
            H0222.ReadOnly = True
            H0223.ReadOnly = True

            H0231.ReadOnly = True
            H0232.ReadOnly = True
            H0233.ReadOnly = True
            H0234.ReadOnly = True
            H0235.ReadOnly = True

            H0261.ReadOnly = True
            H0262.ReadOnly = True

            H0311.ReadOnly = True
            H0312.ReadOnly = True
            H0313.ReadOnly = True
            H0321.ReadOnly = True
            H0322.ReadOnly = True
            H0323.ReadOnly = True

            H0331.ReadOnly = True
            H0332.ReadOnly = True
            H0333.ReadOnly = True
            H0334.ReadOnly = True
            H0335.ReadOnly = True

            H0361.ReadOnly = True
            H0362.ReadOnly = True

            H0411.ReadOnly = True
            H0412.ReadOnly = True
            H0413.ReadOnly = True
            H0421.ReadOnly = True
            H0422.ReadOnly = True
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

            H0051.ReadOnly = True
            H0052.ReadOnly = True
            H0053.ReadOnly = True
            H0061.ReadOnly = True
            H0062.ReadOnly = True
            H0063.ReadOnly = True

            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0073.ReadOnly = True
            H0082.ReadOnly = True

            ' HCD keeps the three-digit insurer number on the page without showing it.
            HCD.Visible = False

            ' Selecting the whole content on focus lets a typed value replace the old one instead
            ' of being inserted into it.
            Text003.Attributes.Add("onfocus", "this.select();")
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

            '年度
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            '見出し
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険　療養給付費等負担金対象費用額算出表"

            '保険者（保険者は確かNULLの可能性あり？）
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")

            '都道府県
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition uses the padded text of TCD, so prefecture 7 is passed as "TCD = 07".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            ' Uses the overload that opens its own connection. If the select returns no row, the
            ' boxes keep the values from the markup.
            Call Data_Set()

            ' Only the page's top-level controls and their direct children are searched, and
            ' members are read late-bound through Object. The exact type-name test skips TextBox
            ' subclasses and boxes nested deeper.
            For Each _ctrl In Me.Page.Controls
                For Each _sub_ctrl In _ctrl.Controls
                    If _sub_ctrl.GetType().ToString = "System.Web.UI.WebControls.TextBox" Then
                        If _sub_ctrl.Visible = True And _sub_ctrl.ReadOnly = False Then
                            _sub_ctrl.Focus()
                            ' Exit For leaves only the inner loop, so every later top-level
                            ' control holding an editable box also calls Focus.
                            Exit For
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads the record on a connection it opens and closes itself. A failure is shown through
    ''' JMsgBox and returned as False, not thrown. True means the select ran, whether or not a row
    ''' was found.
    ''' </summary>
    Private Function Data_Set() As Boolean
        '-----------------------------------------------------------------------------
        '機能：データセット
        '
        '返り値：True=正常、False=異常
        '
        '機能：
        '
        '備考：
        '-----------------------------------------------------------------------------
        Dim Ret As Boolean
        '------------------------------------------------------------------------------
        Dim objdr As OdbcDataReader = Nothing
        Dim strsql As String = ""
        Dim odbcDB As New OdbcDbIf
        Ret = False
        strsql = Sql_Select_Set()
        Try
            ' If the connect or the execute step throws, the Catch block below disposes whatever
            ' reader exists, closes the connection and leaves Ret False.
            odbcDB.Connect("kokuho")
            ''Select文の実行
            objdr = odbcDB.ExecuteSql2(strsql, -1)
            'データがない場合は何もしない
            If objdr.HasRows Then
                ' Only the first row is read and shown; any further rows are ignored.
                objdr.Read()
                'データがある場合は該当レコードを画面にセット
                Gamen_Set(objdr)
            End If
            ' On success the connection is closed before the reader is disposed.
            odbcDB.Disconnect()
            objdr.Dispose()
            Ret = True
        Catch ex As Exception
            ' The reader is still Nothing when the connect or execute step failed, hence the
            ' check.
            If objdr IsNot Nothing Then objdr.Dispose()
            odbcDB.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Same load as above, but on a caller-owned connection that must already be open and is left
    ''' open. Errors are logged with the client address, browser, user id, page and method name,
    ''' then rethrown, so any value actually returned is True.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        '-----------------------------------------------------------------------------
        '機能：データセット
        '
        '返り値：True=正常、False=異常
        '
        '機能：
        '
        '備考：
        '-----------------------------------------------------------------------------
        Dim objdr As OdbcDataReader = Nothing
        Dim strsql As String = ""
        Dim Ret As Boolean = False
        ' The method name is read at run time for the log line, giving "Data_Set".
        Dim method As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        strsql = Sql_Select_Set()
        Try
            ''Select文の実行
            objdr = db.ExecuteSql2(strsql, -1)
            'データがない場合は何もしない
            If objdr.HasRows Then
                objdr.Read()
                'データがある場合は該当レコードを画面にセット
                Gamen_Set(objdr)
            End If
            ' Only the reader is released; the connection stays with the caller.
            objdr.Dispose()
            Ret = True
        Catch ex As Exception
            Dim strHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strHostAddress, strBrowser, guserid, "H10公画", method, ex.Source, ex.Message))
            If objdr IsNot Nothing Then objdr.Dispose()
            Throw ex
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Runs the statement from Sql_Update_Set_01 on the caller's connection and records a new
    ''' update stamp. An update that touches no rows is turned into an exception, which is logged
    ''' and passed to the caller.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        '-----------------------------------------------------------------------------
        '機能：データ更新
        '-----------------------------------------------------------------------------
        Dim strsql As String = ""
        ' Stays False only on paths that throw, so a returned value is always True.
        Dim bln As Boolean = False
        Dim method As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim nowCdate As DateTime = DateTime.Now

        ' The formatted time is always 19 characters, and the millisecond count is appended
        ' padded to three digits, so this value is at least 20 characters long.
        gupdchk(0) = nowCdate.ToString("yyyy/MM/dd HH:mm:ss") & nowCdate.Millisecond.ToString("000")

        ' Cutting to 20 characters keeps only the first digit of the millisecond count. For
        ' example, 45 ms and 4 ms both leave a trailing "0", and 700 ms leaves "7".
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            strsql = Sql_Update_Set_01()
            'ExecuteSql5はUpdateとDeleteのみで実行
            Dim Cnt As Integer = db.ExecuteSql5(strsql, -1)
            ' Zero affected rows is taken as a conflict. The message tells the user that another
            ' user has processed the data and to return to the menu.
            If Cnt = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' Element 1 takes the new stamp, and the array is stored in the session, only after
            ' rows were updated. A failed update therefore leaves element 1 as it was.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            bln = True
        Catch ex As Exception
            Dim strHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strHostAddress, strBrowser, guserid, "H10公画", method, ex.Source, ex.Message))
            ' The exception reaches the caller after it has been written to the log, so the caller
            ' decides what happens to its connection.
            Throw ex
        End Try
        Return bln
    End Function

End Class
