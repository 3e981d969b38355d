' Serves a PDF report to the browser. On load the page copies the login parameters held in session
' into its fields, builds one SELECT from them in Sql_Select_Set, runs it on the "kokuho" ODBC
' connection and renders the result through the local HB33印.rdlc report. The query joins HB03031
' to HB03032, then adds insurer, prefecture, status and era master data through left joins, plus
' constant columns for era-year labels and a derived start month. A failure other than the abort
' raised by ending the response is shown as a browser alert through JMsgBox.
Imports System.Data
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms
Public Class HB33印
    Inherits System.Web.UI.Page

    Dim guserid As String  '埋込みﾕｰｻﾞｰID

    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer    '都道府県コード   
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer              '保険者コード
    ''' <summary>
    ''' Drives the gm2 era lookup and the stuki month in Sql_Select_Set.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date   '対象年月
    ''' <summary>
    ''' Supplies the NENDO filter, the four era-year label columns and the gm1 era lookup in
    ''' Sql_Select_Set.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date             '年度を求める時使用
    Dim gdiv As Integer                      '共通
    Dim gmenu As String                      'メニュー
    Dim gikbn1 As Integer                   '医科歯科区分 1:医科 2:歯科
    Dim gikbn2 As Integer                   '医科歯科区分 1:医科 2:歯科
    Dim gikbn3 As Integer                   '医科歯科区分 1:医科 2:歯科
    Dim gskbn1 As String                       '社国健共済組合区分 1:社保 2:国保 3:健保 4:共済
    Dim gskbn2 As String                       '社国健共済組合区分 1:社保 2:国保 3:健保 4:共済
    Dim gskbn3 As String                       '社国健共済組合区分 1:社保 2:国保 3:健保 4:共済

    ''' <summary>
    ''' Set in Page_Load as fixed-width parts joined together: the four-digit year of gﾈﾝﾄﾞ, yyyyMM
    ''' of gﾈﾝｹﾞﾂ, the prefecture code padded to two digits, the insurer code to three and gdiv to
    ''' two. For example, codes 1, 5 and 3 add 0100503 after the year and month.
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Helper instance whose GetWareki supplies the era-year labels embedded in the query.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    ''' <summary>
    ''' Order matters here: the session values must be copied into the fields before Sql_Select_Set
    ''' runs, because the query text is built entirely from them. The SQL is built before the Try,
    ''' so an error while building it does not reach JMsgBox.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '▼ログインパラメータ取得
        If Session("Param") Is Nothing Then
            ' Redirect with one argument ends the response, so when the session has expired none
            ' of the code below runs.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = DirectCast(Session("Param"), ClsCommon.Param_Struct)
        End If
        '▲ログインパラメータ取得

        guserid = pm.guserid   'ﾕｰｻﾞｰID

        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ   '都道府県コード
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ             '保険者コード
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                          '対象年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                              '年度
        gdiv = pm.gdiv                                '共通
        gmenu = pm.gmenu                              'ﾒﾆｭｰ名
        gikbn1 = pm.gikbn1      '医科歯科区分          1:医科 2:歯科
        gikbn2 = pm.gikbn2      '医科歯科区分          1:医科 2:歯科
        gikbn3 = pm.gikbn3      '医科歯科区分          1:医科 2:歯科
        gskbn1 = pm.gskbn1      '社国健共済組合区分    1:社保 2:国保 3:健保 4:共済
        gskbn2 = pm.gskbn2      '社国健共済組合区分    1:社保 2:国保 3:健保 4:共済
        gskbn3 = pm.gskbn3      '社国健共済組合区分    1:社保 2:国保 3:健保 4:共済

        '排他制御ｷｰ
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Physical folder of the application root; the report file name is appended to it
        ' directly.
        Dim APPpath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim db01 As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rptds As New ReportDataSource
        Dim strSQL As String

        strSQL = Sql_Select_Set()

        Try
            ' If this call throws, Disconnect in Finally still runs.
            db01.Connect("kokuho")

            ds = db01.ExecuteSql3(strSQL, -1)

            ' Clears whatever definition and data sources the viewer held, so only the source
            ' added below is bound.
            Me.ReportViewer1.Reset()

            Me.ReportViewer1.LocalReport.ReportPath = APPpath + "HB33印.rdlc"

            ' The name must match the dataset declared in the rdlc for the report to find its
            ' rows; only the first table of the result is bound.
            rptds.Name = "DataSet1"
            rptds.Value = ds.Tables(0)
            Me.ReportViewer1.LocalReport.DataSources.Add(rptds)

            ' Renders straight to PDF with default settings; the bytes become the whole response
            ' instead of the viewer being shown.
            Dim pdfByte As Byte() = Me.ReportViewer1.LocalReport.Render( _
                      "PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(pdfByte)
            ' Response.End raises ThreadAbortException, which the empty Catch below absorbs so
            ' that a successful render is not reported through JMsgBox.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException      'スレッドでの例外をキャチ

        Catch ex As Exception
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs after the abort from Response.End as well as after errors, so the connection
            ' and DataSet are released in both cases.
            db01.Disconnect()

            ds.Dispose()
            rptds = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the full SELECT as one string built from the page fields. Rows come from tb1 joined
    ''' to tb2; the master tables are left-joined, so a missing master row yields nulls instead of
    ''' removing the tb1 row.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSqlmei As String

        strSqlmei = ""
        strSqlmei = "select "
        '-------------- Start 2018/12/07 H30改修対応 --------------
        '別表20番号
        strSqlmei = strSqlmei & " tb1.NENDO as tb1_NENDO"
        strSqlmei = strSqlmei & ",tb1.TCD as tb1_TCD"
        strSqlmei = strSqlmei & ",tb1.HB0011 as tb1_HB0011"
        strSqlmei = strSqlmei & ",tb1.HB0012 as tb1_HB0012"
        strSqlmei = strSqlmei & ",tb1.HB0013 as tb1_HB0013"
        strSqlmei = strSqlmei & ",tb1.HB0014 as tb1_HB0014"
        strSqlmei = strSqlmei & ",tb1.HB0010 as tb1_HB0010"
        strSqlmei = strSqlmei & ",tb1.HB0002 as tb1_HB0002"
        '対象者数
        strSqlmei = strSqlmei & ",tb2.HB011101 as tb2_HB011101"
        strSqlmei = strSqlmei & ",tb2.HB011201 as tb2_HB011201"
        strSqlmei = strSqlmei & ",tb2.HB011301 as tb2_HB011301"
        strSqlmei = strSqlmei & ",tb2.HB011401 as tb2_HB011401"
        '-------------- End 2018/12/07 H30改修対応 --------------
        '和暦
        strSqlmei = strSqlmei & ",'" + cm.GetWareki(CStr(DateAdd(DateInterval.Year, -2, gﾈﾝﾄﾞ))).Replace(" ", "") + "' as Wareki02"
        strSqlmei = strSqlmei & ",'" + cm.GetWareki(CStr(DateAdd(DateInterval.Year, -1, gﾈﾝﾄﾞ))).Replace(" ", "") + "' as Wareki01"
        strSqlmei = strSqlmei & ",'" + cm.GetWareki(CStr(Me.gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki"
        strSqlmei = strSqlmei & ",'" + cm.GetWareki(CStr(DateAdd(DateInterval.Year, 1, gﾈﾝﾄﾞ))).Replace(" ", "") + "' as Wareki1"

        ''印刷ﾌﾗｸﾞ チェック日付
        strSqlmei = strSqlmei & ", hm1.TNM as hm1_TNM"
        strSqlmei = strSqlmei & ", hm1.HNM as hm1_HNM"
        strSqlmei = strSqlmei & ", tm1.TNM as tm1_TNM"
        ' Uses the old insurer code when it is positive and otherwise falls back to hcd, because a
        ' null oldhcd fails the test. FM000 pads to three digits without a leading space, so 7
        ' becomes 007.
        strSqlmei = strSqlmei & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSqlmei = strSqlmei & ", jm1.印刷F as jm1_印刷F"
        strSqlmei = strSqlmei & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSqlmei = strSqlmei & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSqlmei = strSqlmei & ", gm1.GENGO as gm1_GENGO"
        strSqlmei = strSqlmei & ", gm1.SDATE as gm1_SDATE"
        strSqlmei = strSqlmei & ", gm2.GENGO as gm2_GENGO"
        strSqlmei = strSqlmei & ", gm2.SDATE as gm2_SDATE"
        strSqlmei = strSqlmei & ", gm3.GENGO as gm3_GENGO"
        strSqlmei = strSqlmei & ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so insurer codes 1 through 299, 0 and 999 go back three
        ' months and every other code goes back two. With a target month of June, insurer 150
        ' gives March and insurer 300 gives April. IIf evaluates both DateAdd calls and returns
        ' Object, which is converted to Date here.
        Dim stuki As Date = IIf(Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, _
                               DateAdd(DateInterval.Month, -3, gﾈﾝｹﾞﾂ), _
                               DateAdd(DateInterval.Month, -2, gﾈﾝｹﾞﾂ))
        ' Embedded using the current culture's default Date text, unlike the yyyyMMdd form used
        ' for the gm3 join.
        strSqlmei = strSqlmei & ",'" & stuki & "' as stuki"

        strSqlmei = strSqlmei & " from HB03031 as tb1"
        ' Inner join: tb1 rows with no tb2 row that has the same NENDO and TCD and a DIV01 equal
        ' to tb1.DIV are left out of the report.
        strSqlmei = strSqlmei & " inner join HB03032 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        strSqlmei = strSqlmei & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSqlmei = strSqlmei & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The status row is pinned to HCD 000 and DIV 'H', so its print flag and check date and
        ' time repeat on every row for the prefecture.
        strSqlmei = strSqlmei & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        '20190520 H30年度前期高齢者適正化交付額 S
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' For the one gﾈﾝﾄﾞ value in the condition, gm1 is matched on the date five months
            ' later instead of on gﾈﾝﾄﾞ itself. The dates are compared as yyyyMMdd text, whose
            ' string order matches date order.
            strSqlmei = strSqlmei & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd(DateInterval.Month, 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd(DateInterval.Month, 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSqlmei = strSqlmei & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        '20190520 H30年度前期高齢者適正化交付額 E
        strSqlmei = strSqlmei & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm2 uses the target month and gm3 the derived stuki month; each joins the era whose
        ' SDATE to EDATE range contains that day.
        strSqlmei = strSqlmei & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' Restricts the rows to one year and one prefecture. The year is quoted in the default
        ' Date text form, and the prefecture code is inserted as a bare integer.
        strSqlmei = strSqlmei & "  where tb1.NENDO =  '" & Me.gﾈﾝﾄﾞ & "' " _
                & " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' Within the year and prefecture, rows reach the report ordered by HB0002.
        strSqlmei = strSqlmei & " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        strSqlmei = strSqlmei + ";"

        Return strSqlmei

    End Function

    '共通メッセージＢＯＸ
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim msg As String
        msg = ""
        msg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and backslashes, so both messages stay inside the
        ' single-quoted alert literal. The \n between them is plain text in VB and becomes a line
        ' break in JavaScript.
        msg = msg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        msg = msg & "</script>"
        Response.Write(msg)
    End Sub

End Class
