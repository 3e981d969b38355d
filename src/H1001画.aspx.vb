' Backs an ASP.NET entry page for one row of table HENY111, selected by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ from the session parameter structure. On first display Page_Load copies those
' parameters into class fields, makes the computed boxes read-only, builds the headings and calls
' Data_Set. Data_Set runs the query from Sql_Select_Set and hands the first row to Gamen_Set.
' Data_Update stamps gupdchk(0), runs the update from Sql_Update_Set_01 and, on success, copies
' the stamp into gupdchk(1) and saves the array in the session. Data_Check rebuilds check work
' tables through ClsCheck, marks failing items with ERR and opens the error print page.
Imports System.CodeDom
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Reflection.MethodBase
Imports System.Web
Imports System.Web.UI

Partial Public Class H1001画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, so the parameter fields below are refreshed on postbacks too, but the
    ''' control setup happens only on first display.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("Param") Is Nothing Then
            ' Redirect with only a URL ends the request, so a timed-out session never reaches the
            ' pm field copies below.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' pm is read back from the session on each request, so changes made to it elsewhere on
            ' this page must be written back with Session("Param") = pm, as Data_Check does.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' These copies are what Sql_Select_Set and Data_Check read, so they must be set before
        ' either runs.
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
        ' The key joins the four-digit year of gﾈﾝﾄﾞ, the year and month of gﾈﾝｹﾞﾂ, and
        ' zero-padded numbers. For example, a gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ of 5 gives "05", a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 12
        ' gives "012" and a gdiv of 1 gives "01", so the key is 17 characters. A "d" format only
        ' pads, so a value wider than its width makes the key longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Data_Update writes into gupdchk(0) and gupdchk(1), so it depends on the array loaded
        ' here.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' On postbacks the boxes keep their state from view state, so none of this setup is
        ' repeated.
        If IsPostBack = False Then		'### 初回表示時 ###
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When the record is locked, both the save button and the check button are hidden, and
            ' the back button stops asking for confirmation, because nothing can be saved.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' NENDO is still filled below but never shown, so the year stays on the page without
            ' being editable.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' The boxes set read-only here display computed or loaded values. The ones left
            ' writable, such as H0112, H0122, H0051 and H0061, are the ones the user types into.
            H0111.ReadOnly = True
            H0113.ReadOnly = True
            H0121.ReadOnly = True
            H0123.ReadOnly = True
            H0131.ReadOnly = True
            H0132.ReadOnly = True
            H0133.ReadOnly = True
            H0134.ReadOnly = True
            H0135.ReadOnly = True
            H0211.ReadOnly = True
            H0213.ReadOnly = True
            H0221.ReadOnly = True
            H0223.ReadOnly = True
            H0231.ReadOnly = True
            H0232.ReadOnly = True
            H0233.ReadOnly = True
            H0234.ReadOnly = True
            H0235.ReadOnly = True
            H0311.ReadOnly = True
            H0313.ReadOnly = True
            H0321.ReadOnly = True
            H0323.ReadOnly = True
            H0331.ReadOnly = True
            H0332.ReadOnly = True
            H0333.ReadOnly = True
            H0334.ReadOnly = True
            H0335.ReadOnly = True
            H0411.ReadOnly = True
            H0413.ReadOnly = True
            H0421.ReadOnly = True
            H0423.ReadOnly = True
            H0431.ReadOnly = True
            H0432.ReadOnly = True
            H0433.ReadOnly = True
            H0434.ReadOnly = True
            H0435.ReadOnly = True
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
            H0053.ReadOnly = True
            H0063.ReadOnly = True
            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0073.ReadOnly = True
      
            ' Selecting the whole content on focus lets a typed value replace the old one instead
            ' of being appended to it.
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

            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0063.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")

            ' NENDO holds gﾈﾝﾄﾞ as a full year/month/day string.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' For the one date in the literal, the heading's era year is computed from gﾈﾝﾄﾞ moved
            ' five months later. Every other gﾈﾝﾄﾞ is converted unchanged.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費等補助金対象費用額算出表（従来分）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費等補助金対象費用額算出表（従来分）"
            End If

            ' The "00" and "000" formats pad like "d2" and "d3" in gchkkey, so a code of 7 shows
            ' as "07" and "007".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The code is placed unquoted in the condition text, so the lookup compares TCD as a
            ' number.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " + TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " + HCD.Text, "")

            ' Uses the same date choice as the heading, so both labels always show the same era
            ' year.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                年度1.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度未払見込額"
            Else
                年度1.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度未払見込額"
            End If

            ' The Boolean result is not checked here. On failure Data_Set has already shown the
            ' message, and the boxes keep their empty state.
            Call Data_Set()

            ' Looks for the first visible, writable TextBox only among the page's top-level
            ' controls and their direct children, using late-bound calls on Object. Exit For
            ' leaves only the inner loop.
            For Each child As Object In Me.Page.Controls
                For Each obj As Object In child.Controls
                    ' The type name is compared exactly, so a control derived from TextBox is not
                    ' picked.
                    If obj.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        If obj.Visible = True And obj.ReadOnly = False Then
                            obj.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If

    End Sub

#Region "Data_Set"

    ''' <summary>
    ''' Opens its own connection for a single read and reports errors on screen instead of throwing.
    ''' It returns True even when no row matches, in which case the screen is left unfilled.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim odbc As New OdbcDbIf
        Dim rtn As Boolean = False

        strSQL = Sql_Select_Set()

        Try
            ' Connect sits inside the Try, so a connection failure is reported through JMsgBox
            ' like any other error.
            odbc.Connect("kokuho")

            dr = odbc.ExecuteSql2(strSQL, -1)

            ' Only the first row is read. The key filter in Sql_Select_Set is expected to match at
            ' most one row.
            If dr.HasRows Then
                dr.Read()
                Call Gamen_Set(dr)
            End If

            ' The connection is closed before the reader is disposed, in the same order as the
            ' error path below.
            odbc.Disconnect()
            dr.Dispose()

            rtn = True

        Catch ex As Exception
            If dr IsNot Nothing Then dr.Dispose()
            odbc.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

        Return rtn

    End Function

#End Region

#Region "Data_Set"

    ''' <summary>
    ''' A variant for callers that already hold an open connection, possibly inside their own
    ''' transaction. It neither connects nor disconnects, and it passes errors up instead of showing
    ''' them.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim rtn As Boolean = False
        ' The method name is captured before the Try so the log entry can name it.
        Dim method As String = GetCurrentMethod.Name

        strSQL = Sql_Select_Set()

        Try


            dr = db.ExecuteSql2(strSQL, -1)

            If dr.HasRows Then
                dr.Read()
                Call Gamen_Set(dr)
            End If

            dr.Dispose()

            rtn = True

        Catch ex As Exception
            ' The log line records the client address, browser, user, page and method, in the
            ' order that cm.ErrorLogMessageFormat places them.
            Dim nowaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim nowbrowser As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, nowaddress, nowbrowser, guserid, "H1001画", method, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' The exception is rethrown after logging so the caller can roll back its own
            ' transaction.
            Throw ex
        End Try

        Return rtn

    End Function

#End Region

#Region "Data_Update"

    ''' <summary>
    ''' Saves the screen in one transaction on its own connection. gupdchk(1) is updated only after
    ''' the commit succeeds, so a failed save leaves the session's stamp unchanged.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim strSQL As String = ""
        Dim odbc As New OdbcDbIf
        Dim tr_start As Boolean = False
        Dim rtn As Boolean = False
        Dim dt As DateTime = DateTime.Now
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")

        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) plus the millisecond padded to three
        ' digits, then cut to 20 characters. Only the first millisecond digit survives, so 7 ms
        ' ends in "0" and 712 ms in "7". The cut never fails because three digits always follow
        ' the seconds.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            odbc.Connect("kokuho")
            ' tr_start is set before BeginTransaction, so any failure after Connect leads to a
            ' rollback and a disconnect. A failure in Connect itself skips both.
            tr_start = True
            odbc.BeginTransaction()

            strSQL = Sql_Update_Set_01()
            ' A zero result from ExecuteSql5 is treated as the row having been changed by another
            ' user. Throwing here sends control to the catch, which rolls the transaction back.
            If odbc.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New System.Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            odbc.CommitTransaction()
            odbc.Disconnect()

            ' Copying the new stamp into gupdchk(1) and saving the array lets the next save on
            ' this page build on this one.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            rtn = True
        Catch ex As Exception
            If tr_start = True Then
                odbc.RollbackTransaction()
                odbc.Disconnect()
            End If
            ' The error is shown on the page, and the method returns False.
            JMsgBox("Data_Updatet", ex.Message)
        End Try

        Return rtn

    End Function

#End Region

#Region "Data_Update"

    ''' <summary>
    ''' A version of Data_Update for use inside a transaction the caller owns. It never commits,
    ''' rolls back or disconnects; it logs the error and rethrows it.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim strSQL As String = ""
        Dim rtn As Boolean = False
        Dim method As String = GetCurrentMethod.Name

        Dim dt As DateTime = DateTime.Now
        ' Builds the same 20-character stamp as the other overload.
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")

        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            strSQL = Sql_Update_Set_01()
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New System.Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The session is updated before the caller commits, so a later failure in the caller
            ' still leaves the new stamp in the session.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            rtn = True
        Catch ex As Exception
            Dim nowaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim nowbrowser As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, nowaddress, nowbrowser, guserid, "H1001画", method, ex.Source, ex.Message))
            Throw ex
        End Try

        Return rtn

    End Function

#End Region

#Region "Data_Check"

    ''' <summary>
    ''' Returns True only when every step, including opening the print window, finishes without an
    ''' exception.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False
        Dim ChkCls As New ClsCheck

        ' Open and the key assignments sit outside the Try, so a failure there goes to the caller,
        ' and the Finally that closes ChkCls does not run for it.
        ChkCls.Open()
        ChkCls.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ChkCls.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ChkCls.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ChkCls.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ChkCls.gdiv = gdiv
        Try

            ' Every marker is cleared first, so a field corrected since the last check loses its
            ' ERR mark.
            H0111MK.Text = ""
            H0121MK.Text = ""
            H0134MK.Text = ""
            H0211MK.Text = ""
            H0221MK.Text = ""
            H0234MK.Text = ""
            H0311MK.Text = ""
            H0321MK.Text = ""
            H0334MK.Text = ""
            H0411MK.Text = ""
            H0421MK.Text = ""
            H0434MK.Text = ""
            H0511MK.Text = ""
            H0521MK.Text = ""

            'ワーク削除
            ChkCls.HJERR削()
            ' The old error tables are deleted before the check work is built and before HJERR is
            ' filled again, so no result from an earlier run survives.
            ChkCls.HJERRW削()

            'チェック用ワーク作成
            ChkCls.H1001CHK(0)

            ' The argument is passed as it stands; its meaning belongs to ClsCheck.
            ChkCls.HJERR作(14)

            ' Each error code is tied to one marker label. A field gets ERR only when HJERR has a
            ' row for its code with 正誤 equal to '×'.
            If ChkCls.Exist(1, "EH10101", "HJERR", "ERRCD", "正誤 = '×' ") Then H0111MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10102", "HJERR", "ERRCD", "正誤 = '×' ") Then H0121MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10104", "HJERR", "ERRCD", "正誤 = '×' ") Then H0134MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10106", "HJERR", "ERRCD", "正誤 = '×' ") Then H0211MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10107", "HJERR", "ERRCD", "正誤 = '×' ") Then H0221MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10108", "HJERR", "ERRCD", "正誤 = '×' ") Then H0234MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10109", "HJERR", "ERRCD", "正誤 = '×' ") Then H0311MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10110", "HJERR", "ERRCD", "正誤 = '×' ") Then H0321MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10111", "HJERR", "ERRCD", "正誤 = '×' ") Then H0334MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10112", "HJERR", "ERRCD", "正誤 = '×' ") Then H0411MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10113", "HJERR", "ERRCD", "正誤 = '×' ") Then H0421MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10114", "HJERR", "ERRCD", "正誤 = '×' ") Then H0434MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10115", "HJERR", "ERRCD", "正誤 = '×' ") Then H0511MK.Text = "ERR"
            If ChkCls.Exist(1, "EH10116", "HJERR", "ERRCD", "正誤 = '×' ") Then H0521MK.Text = "ERR"

            ' The changed flag is written back to the session, because pm is reloaded from the
            ' session on every request.
            pm.gikbn1 = 1
            Session("Param") = pm

            'エラー一覧表印刷
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' Reached only after the error print page has been opened.
            Data_Check = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Runs for both success and caught errors, so ChkCls is closed whenever its Open
            ' succeeded.
            ChkCls.Close()
        End Try

    End Function

#End Region

#Region "Sql_Select_Set"

    ''' <summary>
    ''' Builds the read query for Data_Set. Every column is aliased with a tb1_ prefix, which the
    ''' reader code must use to read the values.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL + " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL + ",tb1.TCD as tb1_TCD"
        strSQL = strSQL + ",tb1.HCD as tb1_HCD"
        strSQL = strSQL + ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL + ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL + ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL + ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL + ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL + ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL + ",tb1.H0212 as tb1_H0212"
        strSQL = strSQL + ",tb1.H0222 as tb1_H0222"
        strSQL = strSQL + ",tb1.H0312 as tb1_H0312"
        strSQL = strSQL + ",tb1.H0322 as tb1_H0322"
        strSQL = strSQL + ",tb1.H0412 as tb1_H0412"
        strSQL = strSQL + ",tb1.H0422 as tb1_H0422"
        strSQL = strSQL + ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL + ",tb1.H0113 as tb1_H0113"
        strSQL = strSQL + ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL + ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL + ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL + ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL + ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL + ",tb1.H0134 as tb1_H0134"
        strSQL = strSQL + ",tb1.H0135 as tb1_H0135"
        strSQL = strSQL + ",tb1.H0211 as tb1_H0211"
        strSQL = strSQL + ",tb1.H0213 as tb1_H0213"
        strSQL = strSQL + ",tb1.H0221 as tb1_H0221"
        strSQL = strSQL + ",tb1.H0223 as tb1_H0223"
        strSQL = strSQL + ",tb1.H0231 as tb1_H0231"
        strSQL = strSQL + ",tb1.H0232 as tb1_H0232"
        strSQL = strSQL + ",tb1.H0233 as tb1_H0233"
        strSQL = strSQL + ",tb1.H0234 as tb1_H0234"
        strSQL = strSQL + ",tb1.H0235 as tb1_H0235"
        strSQL = strSQL + ",tb1.H0311 as tb1_H0311"
        strSQL = strSQL + ",tb1.H0313 as tb1_H0313"
        strSQL = strSQL + ",tb1.H0321 as tb1_H0321"
        strSQL = strSQL + ",tb1.H0323 as tb1_H0323"
        strSQL = strSQL + ",tb1.H0331 as tb1_H0331"
        strSQL = strSQL + ",tb1.H0332 as tb1_H0332"
        strSQL = strSQL + ",tb1.H0333 as tb1_H0333"
        strSQL = strSQL + ",tb1.H0334 as tb1_H0334"
        strSQL = strSQL + ",tb1.H0335 as tb1_H0335"
        strSQL = strSQL + ",tb1.H0411 as tb1_H0411"
        strSQL = strSQL + ",tb1.H0413 as tb1_H0413"
        strSQL = strSQL + ",tb1.H0421 as tb1_H0421"
        strSQL = strSQL + ",tb1.H0423 as tb1_H0423"
        strSQL = strSQL + ",tb1.H0431 as tb1_H0431"
        strSQL = strSQL + ",tb1.H0432 as tb1_H0432"
        strSQL = strSQL + ",tb1.H0433 as tb1_H0433"
        strSQL = strSQL + ",tb1.H0434 as tb1_H0434"
        strSQL = strSQL + ",tb1.H0435 as tb1_H0435"
        strSQL = strSQL + ",tb1.H0511 as tb1_H0511"
        strSQL = strSQL + ",tb1.H0512 as tb1_H0512"
        strSQL = strSQL + ",tb1.H0513 as tb1_H0513"
        strSQL = strSQL + ",tb1.H0521 as tb1_H0521"
        strSQL = strSQL + ",tb1.H0522 as tb1_H0522"
        strSQL = strSQL + ",tb1.H0523 as tb1_H0523"
        strSQL = strSQL + ",tb1.H0531 as tb1_H0531"
        strSQL = strSQL + ",tb1.H0532 as tb1_H0532"
        strSQL = strSQL + ",tb1.H0533 as tb1_H0533"
        strSQL = strSQL + ",tb1.H0534 as tb1_H0534"
        strSQL = strSQL + ",tb1.H0535 as tb1_H0535"
        strSQL = strSQL + ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL + ",tb1.H0063 as tb1_H0063"
        strSQL = strSQL + ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL + ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL + ",tb1.H0073 as tb1_H0073"
        ' UPDCHK is read together with the data columns.
        strSQL = strSQL + ",tb1.UPDCHK as tb1_UPDCHK"
        strSQL = strSQL + " from HENY111 as tb1"
        'Where
        strSQL = strSQL + " " + " where tb1.NENDO = " + " '" + gﾈﾝﾄﾞ + "' "
        ' TCD and HCD are left unquoted, so they are compared as numbers.
        strSQL = strSQL + " " + " and  tb1.TCD = " + " " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString + " "
        ' The range test applies on top of the HCD match. For example, a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 12
        ' returns no row, and the screen stays empty, while 312 can match.
        strSQL = strSQL + " " + " and  tb1.HCD = " + " " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString + " and  tb1.HCD between 300 and 887"
        strSQL = strSQL + ";"

        Return strSQL

    End Function

#End Region

End Class
