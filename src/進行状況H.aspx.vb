''' <summary>
''' Renders a PDF progress report of the rows of 状況F with DIV 'H' for one fiscal year and one
''' prefecture. Page_Load copies the request's parameters from the session into fields, and
''' Sql_Select_Set reads those fields to build a single SELECT. The query result becomes the
''' report's DataSet1, and the rendered PDF bytes are written straight to the response. On failure,
''' LogWrite records the exception and client script tells the user, then closes the window.
''' </summary>
Public Class 進行状況H
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Every one of these g fields is set in Page_Load from the session Param_Struct before the SQL
    ''' is built, so Sql_Select_Set depends on Page_Load running first.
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
    Private gupdchk(8) As String
    ''' <summary>
    ''' cm supplies the era (Wareki) strings for the query and does the actual log writing.
    ''' </summary>
    Dim cm As New ClsCommon
    Private pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct
    ''' <summary>
    ''' Response.Redirect with only a URL ends the response, so when the session has no Param the
    ''' rest of this method does not run.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

            If (Session("Param") Is Nothing) Then
            Response.Redirect("../VELDANIA/login.aspx?mode=timeout")    'タイムアウト
            Else
                pm = CType(Session("Param"), ClsCommon.Param_Struct)
            End If

        ' The check key concatenates the year as yyyy (4 characters), the month as yyyyMM (6), the
        ' prefecture number padded to 2 digits, the insurer number padded to 3 digits and the
        ' division padded to 2 digits, 17 characters in total.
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

        'チェックキーの設定
        'チェックキー
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") _
                & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
                & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") _
                & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") _
                & gdiv.ToString("d2")

        'RDLCファイルのパスを設定
        Dim CommonServerPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        Dim db As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rds As New Microsoft.Reporting.WebForms.ReportDataSource

        Dim Sql As String = Sql_Select_Set()
        Try
            db.Connect("kokuho")
            ds = db.ExecuteSql3(Sql, -1)

            ' Reset clears any earlier report state before the path and the data source are set.
            Me.ReportViewer1.Reset()

            Me.ReportViewer1.LocalReport.ReportPath = CommonServerPath & "進行状況H.rdlc"

            ' This name must match the data set name the report definition expects, or the report
            ' has no data to bind.
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            Me.ReportViewer1.LocalReport.DataSources.Add(rds)
            'PDFの出力
            Dim bytes As Byte() = Me.ReportViewer1.LocalReport.Render("PDF", Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, and the empty catch below swallows it so a
            ' successful render is never logged as an error.
            Response.End()

        Catch ex2 As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Everything except the thread abort lands here: the error is logged, then a script is
            ' registered that shows an alert and closes the window.
            LogWrite("進行状況H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Dim ja As New System.Text.StringBuilder
            ja.Append("function ExceptionClose() {")
            ja.Append(" alert('Page_Load \n印刷画面起動時にエラーが発生しました。');")
            ja.Append(" window.close();")
            ja.Append("}")
            Me.ClientScript.RegisterClientScriptBlock(Me.GetType(), "ExceptionClose", ja.ToString, True)
            ' The function is registered as a script block and the call is registered as a startup
            ' script, so the call runs after the function is defined even though both use the same
            ' key.
            Me.ClientScript.RegisterStartupScript(Me.GetType(), "ExceptionClose", "ExceptionClose();", True)
        Finally
            ' This cleanup also runs after the thread abort from Response.End.
            db.Disconnect()
            ds.Dispose()
            rds = Nothing
        End Try

    End Sub

    Private Function Sql_Select_Set() As String

        Dim WORK_BUF As String = ""

        'メインＳＱＬ -->
        WORK_BUF = "select "
        WORK_BUF = WORK_BUF & " tb1.NENDO as tb1_NENDO"
        WORK_BUF = WORK_BUF & ",tb1.TCD as tb1_TCD"
        WORK_BUF = WORK_BUF & ",tb1.HCD as tb1_HCD"
        WORK_BUF = WORK_BUF & ",tb1.ﾁｪｯｸF as tb1_ﾁｪｯｸF"
        WORK_BUF = WORK_BUF & ",tb1.ﾌﾛｯﾋﾟｨF as tb1_ﾌﾛｯﾋﾟｨF"
        WORK_BUF = WORK_BUF & ",tb1.完了F as tb1_完了F"
        WORK_BUF = WORK_BUF & ",tb1.ﾁｪｯｸ日付 as tb1_ﾁｪｯｸ日付"
        WORK_BUF = WORK_BUF & ",to_char(tb1.ﾁｪｯｸ時間,'HH24:MI:SS') as tb1_ﾁｪｯｸ時間"
        WORK_BUF = WORK_BUF & ",tb1.印刷日付 as tb1_印刷日付"
        WORK_BUF = WORK_BUF & ",to_char(tb1.印刷時間,'HH24:MI:SS') as tb1_印刷時間"

        WORK_BUF = WORK_BUF & ",tb2.H_ADD as tb2_H_ADD"
        WORK_BUF = WORK_BUF & ",tb2.H_FPD as tb2_H_FPD"

        ' The era strings are spliced in as literal columns with spaces removed, so every row
        ' carries the same labels for two years before, one year before, the current year and the
        ' next year.
        WORK_BUF = WORK_BUF & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        WORK_BUF = WORK_BUF & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        WORK_BUF = WORK_BUF & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        WORK_BUF = WORK_BUF & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        '保険者の主を取得
        WORK_BUF = WORK_BUF & ", hm1.TNM as hm1_TNM"
        WORK_BUF = WORK_BUF & ", hm1.HNM as hm1_HNM"
        WORK_BUF = WORK_BUF & ", tm1.TNM as tm1_TNM"
        ' When oldhcd is positive, the displayed insurer code is the old one, zero-padded to three
        ' digits; otherwise the current hcd is used.
        WORK_BUF = WORK_BUF & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        WORK_BUF = WORK_BUF & ", gm1.GENGO as gm1_GENGO"
        WORK_BUF = WORK_BUF & ", gm1.SDATE as gm1_SDATE"
        WORK_BUF = WORK_BUF & ", gm2.GENGO as gm2_GENGO"
        WORK_BUF = WORK_BUF & ", gm2.SDATE as gm2_SDATE"
        WORK_BUF = WORK_BUF & ", gm3.GENGO as gm3_GENGO"
        WORK_BUF = WORK_BUF & ", gm3.SDATE as gm3_SDATE"

        ' 件子 counts completed 'H' rows for the same year and prefecture whose insurer (1–887) has
        ' H_ADD = 1, and 件母 counts all such insurers in the master. Because of the Group By, the
        ' subquery returns no row and the column is null when nothing matches.
        WORK_BUF = WORK_BUF & ", (Select Count(*) As Cnt From 状況F As jo Left Join 報告マスタ As ho On jo.TCD = ho.TCD And jo.HCD = ho.HCD" & _
                                         " Where jo.NENDO = tb1.NENDO And jo.TCD = tb1.TCD And jo.HCD Between 1 And 887" & _
                                         " And jo.DIV = 'H'" & _
                                         " And jo.完了F = 1 And ho.H_ADD = 1 Group By jo.NENDO , jo.TCD) as 件子"
        WORK_BUF = WORK_BUF & ", (Select Count(*) As Cnt From 報告マスタ Where TCD = tb1.TCD And HCD Between 1 And 887 And H_ADD = 1 Group By TCD) as 件母"

        ' And binds tighter than Or, so insurers 1–299, 0 and 999 get three months before gﾈﾝｹﾞﾂ
        ' and all others get two. For example, insurer 150 goes back 3 months and insurer 300 goes
        ' back 2.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is embedded with the default Date-to-string conversion, while the gm3 join below
        ' uses yyyyMMdd.
        WORK_BUF = WORK_BUF & ",'" & stuki & "' as stuki"

        WORK_BUF = WORK_BUF & " from 状況F as tb1"
        WORK_BUF = WORK_BUF & " inner join 報告マスタ as tb2 on tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        WORK_BUF = WORK_BUF & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        WORK_BUF = WORK_BUF & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' When gﾈﾝﾄﾞ equals this literal date, the gm1 era lookup uses the date five months later
        ' instead of gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            WORK_BUF = WORK_BUF & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            WORK_BUF = WORK_BUF & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        WORK_BUF = WORK_BUF & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        WORK_BUF = WORK_BUF & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared against gﾈﾝﾄﾞ converted to a string by default conversion, and the
        ' prefecture number is inserted unquoted as an integer.
        WORK_BUF = WORK_BUF & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " & " tb1.DIV = 'H'"

        WORK_BUF = WORK_BUF & " ORDER BY " & " tb1.HCD ASC"
        'メインＳＱＬ <--
        WORK_BUF = WORK_BUF & ";"

        Sql_Select_Set = WORK_BUF
    End Function

    ''' <summary>
    ''' The script is written straight into the response output, and both messages are
    ''' JavaScript-encoded and joined by an escaped newline.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        Dim ja As String
        ja = "<script language=javascript>"
        ja = ja & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        ja = ja & "</script>"
        Response.Write(ja)
    End Sub

#Region " ログ関連共通関数 "
    'ログ書き込み
    Private Sub LogWrite(ByVal ClassName As String, ByVal FunctionName As String, ByVal ex As Exception)
        Dim LogWrite_Message As String
        Dim UserIpAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
        Dim UserBrowser As String = Request.Browser.Browser & Request.Browser.Version
        Dim SessionID As String = String.Empty
        Dim UserId As String = guserid
        Dim writeMsg As String = "USERIP={0} BROWSER={1} SSID={2} USER={3} {4}_{5}  {6}: {7}"

        ' If the field holds an empty user id, the session's USERID is used instead.
        If String.Empty.Equals(UserId) AndAlso Not Session("USERID") Is Nothing Then
            UserId = Session("USERID")
        End If
        If Not Session Is Nothing Then
            SessionID = Session.SessionID
        End If

        ' The message carries the client IP, browser and version, session id and user, then
        ' class_method, followed by the exception source and message.
        LogWrite_Message = String.Format(writeMsg, UserIpAddress, UserBrowser, SessionID, UserId, ClassName, FunctionName, ex.Source, ex.Message)

        cm.LogWrite(LogWrite_Message)

    End Sub
#End Region
End Class
