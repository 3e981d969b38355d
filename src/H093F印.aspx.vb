' Produces a PDF report for one year (gﾈﾝﾄﾞ) and one TCD value and sends it as the whole HTTP
' response. Page_Load copies the session's Param_Struct into the class fields, then calls
' Sql_Select_Set, which reads those fields to build a single SELECT with all filter values written
' into the text as literals. The query runs over ODBC, the first result table is bound as
' "DataSet1" to the local RDLC report, and the rendered bytes replace the page output. A missing
' session redirects to the login page, and any other failure is shown to the browser as a
' JavaScript alert through JMsgBox.
Imports SELNETIX.ClsCommon
Imports Microsoft.Reporting.WebForms

Public Class H093F印
    Inherits System.Web.UI.Page

    '共通モジュール
    Dim guserid As String
    ''' <summary>
    ''' Used in the WHERE filter on tb1.TCD and as two zero-padded digits of gchkkey.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Chooses whether 前3ヶ月 is two or three months back and supplies three zero-padded digits of
    ''' gchkkey; it does not filter the query.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Supplies the yyyyMM part of gchkkey, the base month for 前3ヶ月 and the date used to pick the
    ''' gm2 GENGO row.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Matched against tb1.NENDO, used as the base year for the four Wareki labels and used to pick
    ''' the gm1 GENGO row.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' Supplies only the last two zero-padded digits of gchkkey.
    ''' </summary>
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Built in Page_Load from the year, the month, TCD, the three-digit number and gdiv, in that
    ''' order.
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Provides GetWareki, which Sql_Select_Set calls to turn shifted years into the label strings
    ''' embedded in the query.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Stays Nothing until Page_Load reads it from the session, so none of the g fields are valid
    ''' before that point.
    ''' </summary>
    Dim pm As Param_Struct = Nothing
    ''' <summary>
    ''' Runs the whole request in one pass: read the session, build the SQL, query, bind the report,
    ''' render the PDF and end the response. The Finally block always closes the ODBC connection.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then
            ' Response.Redirect with its default arguments ends the request by raising
            ' ThreadAbortException. Control therefore never reaches the field copies below with pm
            ' still Nothing.
            Response.Redirect("../VELDANIA/login.aspx?mode=timeout")
        Else
            ' CType raises InvalidCastException if the session entry holds any other type. This
            ' sits outside the Try, so JMsgBox would not report it.
            pm = CType(Session("Param"), Param_Struct)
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

        ' Example: year 2020/04/01, month 2020/05/01, TCD 13, number 5 and gdiv 1 give "2020" +
        ' "202005" + "13" + "005" + "01" = "20202020051300501". The d2 and d3 formats pad but
        ' never truncate, so a value of 1000 adds four digits and makes the key longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Maps the application root to a physical folder, and the .rdlc file is loaded from there.
        Dim serverPath As String = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        'ODBC接続クラスインスタンス化
        Dim ObjOdbc As New OdbcDbIf
        ' This instance is replaced by the DataSet returned from ExecuteSql3. The Finally block
        ' disposes whichever object ds holds at that point.
        Dim ds As New DataSet("DataSet1")
        Dim rptds As New Microsoft.Reporting.WebForms.ReportDataSource
        ' Holds the full statement text, built before the connection is opened, so errors in
        ' building the SQL happen before any database work.
        Dim strSql As String

        '1) SQL生成
        strSql = Sql_Select_Set()

        ' Everything from connecting to writing the PDF is covered, so the connection is closed on
        ' success, on abort and on error alike.
        Try

            '3) データース接続(TKP_DB64DSN:UDL)
            ObjOdbc.Connect("kokuho")

            '4) SELECT実行
            ds = ObjOdbc.ExecuteSql3(strSql, -1)

            ' Reset clears any earlier report definition and data sources, so the Add below leaves
            ' exactly one source on the viewer.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = serverPath & "H093F印.rdlc"
            ' A LocalReport data source is matched to a report dataset by name, so this string
            ' must equal the dataset name inside the .rdlc file.
            rptds.Name = "DataSet1"
            ' Only the first table of the result is bound. Each row is one tb1/tb2 pair, in hcd
            ' order.
            rptds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rptds)

            ' Renders every page of the report at once into memory. The Nothing arguments select
            ' default device settings and discard the mime type, extension, encoding, stream and
            ' warning outputs.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End stops the page by raising ThreadAbortException. The empty handler below
            ' takes it, the runtime re-raises it after that handler, and the Finally block still
            ' runs first.
            Response.End()

        Catch ex As Threading.ThreadAbortException
            '何もしない

        Catch ex As Exception
            ' Any other error, including a failed connect, a SQL error or a render error, becomes
            ' a browser alert showing "Page_Load" and the exception message. No PDF is sent in
            ' that case.
            Call JMsgBox("Page_Load", ex.Message)
        Finally
            '7) RS終了
            ObjOdbc.Disconnect()

            '8) ADO終了
            ds.Dispose()
            ' Drops the reference to the data source. The report viewer itself still holds it in
            ' its DataSources collection.
            rptds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns one SELECT statement whose every parameter is taken from the class fields filled by
    ''' Page_Load, so it must only be called after those assignments. Dates and numbers are
    ''' concatenated straight into the text, and the aliases given here become the DataTable column
    ''' names the report reads.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Sql_Select_Set = ""

        Sql_Select_Set = "select "

        ' tb1 columns carry a "tb1_" alias prefix and tb2 columns a "tb2_" prefix. Renaming any
        ' alias changes the field name the report must use.
        Sql_Select_Set += " tb1.TCD as tb1_TCD"
        Sql_Select_Set += ",tb1.HCD as tb1_HCD"
        Sql_Select_Set += ",tb1.NENDO as tb1_NENDO"
        ' Each H1 and H2 block of tb1 follows the same grid: groups 1 to 8, then 0, then 9, each
        ' with items 01 to 07. That gives 70 columns per prefix.
        Sql_Select_Set += ",tb1.H101101 as tb1_H101101"
        Sql_Select_Set += ",tb1.H101102 as tb1_H101102"
        Sql_Select_Set += ",tb1.H101103 as tb1_H101103"
        Sql_Select_Set += ",tb1.H101104 as tb1_H101104"
        Sql_Select_Set += ",tb1.H101105 as tb1_H101105"
        Sql_Select_Set += ",tb1.H101106 as tb1_H101106"
        Sql_Select_Set += ",tb1.H101107 as tb1_H101107"
        Sql_Select_Set += ",tb1.H101201 as tb1_H101201"
        Sql_Select_Set += ",tb1.H101202 as tb1_H101202"
        Sql_Select_Set += ",tb1.H101203 as tb1_H101203"
        Sql_Select_Set += ",tb1.H101204 as tb1_H101204"
        Sql_Select_Set += ",tb1.H101205 as tb1_H101205"
        Sql_Select_Set += ",tb1.H101206 as tb1_H101206"
        Sql_Select_Set += ",tb1.H101207 as tb1_H101207"
        Sql_Select_Set += ",tb1.H101301 as tb1_H101301"
        Sql_Select_Set += ",tb1.H101302 as tb1_H101302"
        Sql_Select_Set += ",tb1.H101303 as tb1_H101303"
        Sql_Select_Set += ",tb1.H101304 as tb1_H101304"
        Sql_Select_Set += ",tb1.H101305 as tb1_H101305"
        Sql_Select_Set += ",tb1.H101306 as tb1_H101306"
        Sql_Select_Set += ",tb1.H101307 as tb1_H101307"
        Sql_Select_Set += ",tb1.H101401 as tb1_H101401"
        Sql_Select_Set += ",tb1.H101402 as tb1_H101402"
        Sql_Select_Set += ",tb1.H101403 as tb1_H101403"
        Sql_Select_Set += ",tb1.H101404 as tb1_H101404"
        Sql_Select_Set += ",tb1.H101405 as tb1_H101405"
        Sql_Select_Set += ",tb1.H101406 as tb1_H101406"
        Sql_Select_Set += ",tb1.H101407 as tb1_H101407"
        Sql_Select_Set += ",tb1.H101501 as tb1_H101501"
        Sql_Select_Set += ",tb1.H101502 as tb1_H101502"
        Sql_Select_Set += ",tb1.H101503 as tb1_H101503"
        Sql_Select_Set += ",tb1.H101504 as tb1_H101504"
        Sql_Select_Set += ",tb1.H101505 as tb1_H101505"
        Sql_Select_Set += ",tb1.H101506 as tb1_H101506"
        Sql_Select_Set += ",tb1.H101507 as tb1_H101507"
        Sql_Select_Set += ",tb1.H101601 as tb1_H101601"
        Sql_Select_Set += ",tb1.H101602 as tb1_H101602"
        Sql_Select_Set += ",tb1.H101603 as tb1_H101603"
        Sql_Select_Set += ",tb1.H101604 as tb1_H101604"
        Sql_Select_Set += ",tb1.H101605 as tb1_H101605"
        Sql_Select_Set += ",tb1.H101606 as tb1_H101606"
        Sql_Select_Set += ",tb1.H101607 as tb1_H101607"
        Sql_Select_Set += ",tb1.H101701 as tb1_H101701"
        Sql_Select_Set += ",tb1.H101702 as tb1_H101702"
        Sql_Select_Set += ",tb1.H101703 as tb1_H101703"
        Sql_Select_Set += ",tb1.H101704 as tb1_H101704"
        Sql_Select_Set += ",tb1.H101705 as tb1_H101705"
        Sql_Select_Set += ",tb1.H101706 as tb1_H101706"
        Sql_Select_Set += ",tb1.H101707 as tb1_H101707"
        Sql_Select_Set += ",tb1.H101801 as tb1_H101801"
        Sql_Select_Set += ",tb1.H101802 as tb1_H101802"
        Sql_Select_Set += ",tb1.H101803 as tb1_H101803"
        Sql_Select_Set += ",tb1.H101804 as tb1_H101804"
        Sql_Select_Set += ",tb1.H101805 as tb1_H101805"
        Sql_Select_Set += ",tb1.H101806 as tb1_H101806"
        Sql_Select_Set += ",tb1.H101807 as tb1_H101807"
        Sql_Select_Set += ",tb1.H101001 as tb1_H101001"
        Sql_Select_Set += ",tb1.H101002 as tb1_H101002"
        Sql_Select_Set += ",tb1.H101003 as tb1_H101003"
        Sql_Select_Set += ",tb1.H101004 as tb1_H101004"
        Sql_Select_Set += ",tb1.H101005 as tb1_H101005"
        Sql_Select_Set += ",tb1.H101006 as tb1_H101006"
        Sql_Select_Set += ",tb1.H101007 as tb1_H101007"
        Sql_Select_Set += ",tb1.H101901 as tb1_H101901"
        Sql_Select_Set += ",tb1.H101902 as tb1_H101902"
        Sql_Select_Set += ",tb1.H101903 as tb1_H101903"
        Sql_Select_Set += ",tb1.H101904 as tb1_H101904"
        Sql_Select_Set += ",tb1.H101905 as tb1_H101905"
        Sql_Select_Set += ",tb1.H101906 as tb1_H101906"
        Sql_Select_Set += ",tb1.H101907 as tb1_H101907"
        Sql_Select_Set += ",tb1.H201101 as tb1_H201101"
        Sql_Select_Set += ",tb1.H201102 as tb1_H201102"
        Sql_Select_Set += ",tb1.H201103 as tb1_H201103"
        Sql_Select_Set += ",tb1.H201104 as tb1_H201104"
        Sql_Select_Set += ",tb1.H201105 as tb1_H201105"
        Sql_Select_Set += ",tb1.H201106 as tb1_H201106"
        Sql_Select_Set += ",tb1.H201107 as tb1_H201107"
        Sql_Select_Set += ",tb1.H201201 as tb1_H201201"
        Sql_Select_Set += ",tb1.H201202 as tb1_H201202"
        Sql_Select_Set += ",tb1.H201203 as tb1_H201203"
        Sql_Select_Set += ",tb1.H201204 as tb1_H201204"
        Sql_Select_Set += ",tb1.H201205 as tb1_H201205"
        Sql_Select_Set += ",tb1.H201206 as tb1_H201206"
        Sql_Select_Set += ",tb1.H201207 as tb1_H201207"
        Sql_Select_Set += ",tb1.H201301 as tb1_H201301"
        Sql_Select_Set += ",tb1.H201302 as tb1_H201302"
        Sql_Select_Set += ",tb1.H201303 as tb1_H201303"
        Sql_Select_Set += ",tb1.H201304 as tb1_H201304"
        Sql_Select_Set += ",tb1.H201305 as tb1_H201305"
        Sql_Select_Set += ",tb1.H201306 as tb1_H201306"
        Sql_Select_Set += ",tb1.H201307 as tb1_H201307"
        Sql_Select_Set += ",tb1.H201401 as tb1_H201401"
        Sql_Select_Set += ",tb1.H201402 as tb1_H201402"
        Sql_Select_Set += ",tb1.H201403 as tb1_H201403"
        Sql_Select_Set += ",tb1.H201404 as tb1_H201404"
        Sql_Select_Set += ",tb1.H201405 as tb1_H201405"
        Sql_Select_Set += ",tb1.H201406 as tb1_H201406"
        Sql_Select_Set += ",tb1.H201407 as tb1_H201407"
        Sql_Select_Set += ",tb1.H201501 as tb1_H201501"
        Sql_Select_Set += ",tb1.H201502 as tb1_H201502"
        Sql_Select_Set += ",tb1.H201503 as tb1_H201503"
        Sql_Select_Set += ",tb1.H201504 as tb1_H201504"
        Sql_Select_Set += ",tb1.H201505 as tb1_H201505"
        Sql_Select_Set += ",tb1.H201506 as tb1_H201506"
        Sql_Select_Set += ",tb1.H201507 as tb1_H201507"
        Sql_Select_Set += ",tb1.H201601 as tb1_H201601"
        Sql_Select_Set += ",tb1.H201602 as tb1_H201602"
        Sql_Select_Set += ",tb1.H201603 as tb1_H201603"
        Sql_Select_Set += ",tb1.H201604 as tb1_H201604"
        Sql_Select_Set += ",tb1.H201605 as tb1_H201605"
        Sql_Select_Set += ",tb1.H201606 as tb1_H201606"
        Sql_Select_Set += ",tb1.H201607 as tb1_H201607"
        Sql_Select_Set += ",tb1.H201701 as tb1_H201701"
        Sql_Select_Set += ",tb1.H201702 as tb1_H201702"
        Sql_Select_Set += ",tb1.H201703 as tb1_H201703"
        Sql_Select_Set += ",tb1.H201704 as tb1_H201704"
        Sql_Select_Set += ",tb1.H201705 as tb1_H201705"
        Sql_Select_Set += ",tb1.H201706 as tb1_H201706"
        Sql_Select_Set += ",tb1.H201707 as tb1_H201707"
        Sql_Select_Set += ",tb1.H201801 as tb1_H201801"
        Sql_Select_Set += ",tb1.H201802 as tb1_H201802"
        Sql_Select_Set += ",tb1.H201803 as tb1_H201803"
        Sql_Select_Set += ",tb1.H201804 as tb1_H201804"
        Sql_Select_Set += ",tb1.H201805 as tb1_H201805"
        Sql_Select_Set += ",tb1.H201806 as tb1_H201806"
        Sql_Select_Set += ",tb1.H201807 as tb1_H201807"
        Sql_Select_Set += ",tb1.H201001 as tb1_H201001"
        Sql_Select_Set += ",tb1.H201002 as tb1_H201002"
        Sql_Select_Set += ",tb1.H201003 as tb1_H201003"
        Sql_Select_Set += ",tb1.H201004 as tb1_H201004"
        Sql_Select_Set += ",tb1.H201005 as tb1_H201005"
        Sql_Select_Set += ",tb1.H201006 as tb1_H201006"
        Sql_Select_Set += ",tb1.H201007 as tb1_H201007"
        Sql_Select_Set += ",tb1.H201901 as tb1_H201901"
        Sql_Select_Set += ",tb1.H201902 as tb1_H201902"
        Sql_Select_Set += ",tb1.H201903 as tb1_H201903"
        Sql_Select_Set += ",tb1.H201904 as tb1_H201904"
        Sql_Select_Set += ",tb1.H201905 as tb1_H201905"
        Sql_Select_Set += ",tb1.H201906 as tb1_H201906"
        Sql_Select_Set += ",tb1.H201907 as tb1_H201907"
        ' The H3 and H4 blocks of tb2 use the same grid but have no group 6, so each contributes
        ' 63 columns rather than 70.
        Sql_Select_Set += ",tb2.H301101 as tb2_H301101"
        Sql_Select_Set += ",tb2.H301102 as tb2_H301102"
        Sql_Select_Set += ",tb2.H301103 as tb2_H301103"
        Sql_Select_Set += ",tb2.H301104 as tb2_H301104"
        Sql_Select_Set += ",tb2.H301105 as tb2_H301105"
        Sql_Select_Set += ",tb2.H301106 as tb2_H301106"
        Sql_Select_Set += ",tb2.H301107 as tb2_H301107"
        Sql_Select_Set += ",tb2.H301201 as tb2_H301201"
        Sql_Select_Set += ",tb2.H301202 as tb2_H301202"
        Sql_Select_Set += ",tb2.H301203 as tb2_H301203"
        Sql_Select_Set += ",tb2.H301204 as tb2_H301204"
        Sql_Select_Set += ",tb2.H301205 as tb2_H301205"
        Sql_Select_Set += ",tb2.H301206 as tb2_H301206"
        Sql_Select_Set += ",tb2.H301207 as tb2_H301207"
        Sql_Select_Set += ",tb2.H301301 as tb2_H301301"
        Sql_Select_Set += ",tb2.H301302 as tb2_H301302"
        Sql_Select_Set += ",tb2.H301303 as tb2_H301303"
        Sql_Select_Set += ",tb2.H301304 as tb2_H301304"
        Sql_Select_Set += ",tb2.H301305 as tb2_H301305"
        Sql_Select_Set += ",tb2.H301306 as tb2_H301306"
        Sql_Select_Set += ",tb2.H301307 as tb2_H301307"
        Sql_Select_Set += ",tb2.H301401 as tb2_H301401"
        Sql_Select_Set += ",tb2.H301402 as tb2_H301402"
        Sql_Select_Set += ",tb2.H301403 as tb2_H301403"
        Sql_Select_Set += ",tb2.H301404 as tb2_H301404"
        Sql_Select_Set += ",tb2.H301405 as tb2_H301405"
        Sql_Select_Set += ",tb2.H301406 as tb2_H301406"
        Sql_Select_Set += ",tb2.H301407 as tb2_H301407"
        Sql_Select_Set += ",tb2.H301501 as tb2_H301501"
        Sql_Select_Set += ",tb2.H301502 as tb2_H301502"
        Sql_Select_Set += ",tb2.H301503 as tb2_H301503"
        Sql_Select_Set += ",tb2.H301504 as tb2_H301504"
        Sql_Select_Set += ",tb2.H301505 as tb2_H301505"
        Sql_Select_Set += ",tb2.H301506 as tb2_H301506"
        Sql_Select_Set += ",tb2.H301507 as tb2_H301507"
        Sql_Select_Set += ",tb2.H301701 as tb2_H301701"
        Sql_Select_Set += ",tb2.H301702 as tb2_H301702"
        Sql_Select_Set += ",tb2.H301703 as tb2_H301703"
        Sql_Select_Set += ",tb2.H301704 as tb2_H301704"
        Sql_Select_Set += ",tb2.H301705 as tb2_H301705"
        Sql_Select_Set += ",tb2.H301706 as tb2_H301706"
        Sql_Select_Set += ",tb2.H301707 as tb2_H301707"
        Sql_Select_Set += ",tb2.H301801 as tb2_H301801"
        Sql_Select_Set += ",tb2.H301802 as tb2_H301802"
        Sql_Select_Set += ",tb2.H301803 as tb2_H301803"
        Sql_Select_Set += ",tb2.H301804 as tb2_H301804"
        Sql_Select_Set += ",tb2.H301805 as tb2_H301805"
        Sql_Select_Set += ",tb2.H301806 as tb2_H301806"
        Sql_Select_Set += ",tb2.H301807 as tb2_H301807"
        Sql_Select_Set += ",tb2.H301001 as tb2_H301001"
        Sql_Select_Set += ",tb2.H301002 as tb2_H301002"
        Sql_Select_Set += ",tb2.H301003 as tb2_H301003"
        Sql_Select_Set += ",tb2.H301004 as tb2_H301004"
        Sql_Select_Set += ",tb2.H301005 as tb2_H301005"
        Sql_Select_Set += ",tb2.H301006 as tb2_H301006"
        Sql_Select_Set += ",tb2.H301007 as tb2_H301007"
        Sql_Select_Set += ",tb2.H301901 as tb2_H301901"
        Sql_Select_Set += ",tb2.H301902 as tb2_H301902"
        Sql_Select_Set += ",tb2.H301903 as tb2_H301903"
        Sql_Select_Set += ",tb2.H301904 as tb2_H301904"
        Sql_Select_Set += ",tb2.H301905 as tb2_H301905"
        Sql_Select_Set += ",tb2.H301906 as tb2_H301906"
        Sql_Select_Set += ",tb2.H301907 as tb2_H301907"
        Sql_Select_Set += ",tb2.H401101 as tb2_H401101"
        Sql_Select_Set += ",tb2.H401102 as tb2_H401102"
        Sql_Select_Set += ",tb2.H401103 as tb2_H401103"
        Sql_Select_Set += ",tb2.H401104 as tb2_H401104"
        Sql_Select_Set += ",tb2.H401105 as tb2_H401105"
        Sql_Select_Set += ",tb2.H401106 as tb2_H401106"
        Sql_Select_Set += ",tb2.H401107 as tb2_H401107"
        Sql_Select_Set += ",tb2.H401201 as tb2_H401201"
        Sql_Select_Set += ",tb2.H401202 as tb2_H401202"
        Sql_Select_Set += ",tb2.H401203 as tb2_H401203"
        Sql_Select_Set += ",tb2.H401204 as tb2_H401204"
        Sql_Select_Set += ",tb2.H401205 as tb2_H401205"
        Sql_Select_Set += ",tb2.H401206 as tb2_H401206"
        Sql_Select_Set += ",tb2.H401207 as tb2_H401207"
        Sql_Select_Set += ",tb2.H401301 as tb2_H401301"
        Sql_Select_Set += ",tb2.H401302 as tb2_H401302"
        Sql_Select_Set += ",tb2.H401303 as tb2_H401303"
        Sql_Select_Set += ",tb2.H401304 as tb2_H401304"
        Sql_Select_Set += ",tb2.H401305 as tb2_H401305"
        Sql_Select_Set += ",tb2.H401306 as tb2_H401306"
        Sql_Select_Set += ",tb2.H401307 as tb2_H401307"
        Sql_Select_Set += ",tb2.H401401 as tb2_H401401"
        Sql_Select_Set += ",tb2.H401402 as tb2_H401402"
        Sql_Select_Set += ",tb2.H401403 as tb2_H401403"
        Sql_Select_Set += ",tb2.H401404 as tb2_H401404"
        Sql_Select_Set += ",tb2.H401405 as tb2_H401405"
        Sql_Select_Set += ",tb2.H401406 as tb2_H401406"
        Sql_Select_Set += ",tb2.H401407 as tb2_H401407"
        Sql_Select_Set += ",tb2.H401501 as tb2_H401501"
        Sql_Select_Set += ",tb2.H401502 as tb2_H401502"
        Sql_Select_Set += ",tb2.H401503 as tb2_H401503"
        Sql_Select_Set += ",tb2.H401504 as tb2_H401504"
        Sql_Select_Set += ",tb2.H401505 as tb2_H401505"
        Sql_Select_Set += ",tb2.H401506 as tb2_H401506"
        Sql_Select_Set += ",tb2.H401507 as tb2_H401507"
        Sql_Select_Set += ",tb2.H401701 as tb2_H401701"
        Sql_Select_Set += ",tb2.H401702 as tb2_H401702"
        Sql_Select_Set += ",tb2.H401703 as tb2_H401703"
        Sql_Select_Set += ",tb2.H401704 as tb2_H401704"
        Sql_Select_Set += ",tb2.H401705 as tb2_H401705"
        Sql_Select_Set += ",tb2.H401706 as tb2_H401706"
        Sql_Select_Set += ",tb2.H401707 as tb2_H401707"
        Sql_Select_Set += ",tb2.H401801 as tb2_H401801"
        Sql_Select_Set += ",tb2.H401802 as tb2_H401802"
        Sql_Select_Set += ",tb2.H401803 as tb2_H401803"
        Sql_Select_Set += ",tb2.H401804 as tb2_H401804"
        Sql_Select_Set += ",tb2.H401805 as tb2_H401805"
        Sql_Select_Set += ",tb2.H401806 as tb2_H401806"
        Sql_Select_Set += ",tb2.H401807 as tb2_H401807"
        Sql_Select_Set += ",tb2.H401001 as tb2_H401001"
        Sql_Select_Set += ",tb2.H401002 as tb2_H401002"
        Sql_Select_Set += ",tb2.H401003 as tb2_H401003"
        Sql_Select_Set += ",tb2.H401004 as tb2_H401004"
        Sql_Select_Set += ",tb2.H401005 as tb2_H401005"
        Sql_Select_Set += ",tb2.H401006 as tb2_H401006"
        Sql_Select_Set += ",tb2.H401007 as tb2_H401007"
        Sql_Select_Set += ",tb2.H401901 as tb2_H401901"
        Sql_Select_Set += ",tb2.H401902 as tb2_H401902"
        Sql_Select_Set += ",tb2.H401903 as tb2_H401903"
        Sql_Select_Set += ",tb2.H401904 as tb2_H401904"
        Sql_Select_Set += ",tb2.H401905 as tb2_H401905"
        Sql_Select_Set += ",tb2.H401906 as tb2_H401906"
        Sql_Select_Set += ",tb2.H401907 as tb2_H401907"
        ' Every extra value comes from its own correlated subquery on HENY101F32 keyed by NENDO,
        ' TCD and HCD. No matching row yields NULL, and more than one matching row makes the query
        ' fail. Not every suffix appears: 47 is absent throughout, and 46 is absent for H3 and H4.
        Sql_Select_Set += ",(select H1141 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        Sql_Select_Set += ",(select H1142 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        Sql_Select_Set += ",(select H1143 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        Sql_Select_Set += ",(select H1144 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        Sql_Select_Set += ",(select H1145 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        Sql_Select_Set += ",(select H1146 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        Sql_Select_Set += ",(select H1148 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        Sql_Select_Set += ",(select H1149 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"
        Sql_Select_Set += ",(select H2141 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        Sql_Select_Set += ",(select H2142 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        Sql_Select_Set += ",(select H2143 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        Sql_Select_Set += ",(select H2144 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        Sql_Select_Set += ",(select H2145 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        Sql_Select_Set += ",(select H2146 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        Sql_Select_Set += ",(select H2148 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        Sql_Select_Set += ",(select H2149 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"
        Sql_Select_Set += ",(select H3141 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        Sql_Select_Set += ",(select H3142 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        Sql_Select_Set += ",(select H3143 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        Sql_Select_Set += ",(select H3144 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        Sql_Select_Set += ",(select H3145 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        Sql_Select_Set += ",(select H3148 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        Sql_Select_Set += ",(select H3149 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"
        Sql_Select_Set += ",(select H4141 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        Sql_Select_Set += ",(select H4142 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        Sql_Select_Set += ",(select H4143 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        Sql_Select_Set += ",(select H4144 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        Sql_Select_Set += ",(select H4145 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        Sql_Select_Set += ",(select H4148 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        Sql_Select_Set += ",(select H4149 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"
        Sql_Select_Set += ",(select H0151 from HENY101F32 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"

        ' Four era labels for the chosen year shifted by -2, -1, 0 and +1 years, with spaces
        ' removed and sent as constant string columns on every row. For example, 2020/04/01
        ' produces labels for 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01.
        Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        Sql_Select_Set += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        Sql_Select_Set += ", hm1.TNM as hm1_TNM"
        Sql_Select_Set += ", hm1.HNM as hm1_HNM"
        Sql_Select_Set += ", tm1.TNM as tm1_TNM"
        ' Uses oldhcd when it is above zero and hcd otherwise, padded to three digits by to_char
        ' with FM000. For example, oldhcd 0 with hcd 7 gives "007", and oldhcd 12 gives "012".
        Sql_Select_Set += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        Sql_Select_Set += ", jm1.印刷F as jm1_印刷F"
        Sql_Select_Set += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is formatted on the database side as 24-hour HH:MI:SS, so the report
        ' receives text rather than a time value.
        Sql_Select_Set += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' The gm1, gm2 and gm3 columns come from the three GENGO joins below. Each is NULL when no
        ' GENGO range covers its date.
        Sql_Select_Set += ", gm1.GENGO as gm1_GENGO"
        Sql_Select_Set += ", gm1.SDATE as gm1_SDATE"
        Sql_Select_Set += ", gm2.GENGO as gm2_GENGO"
        Sql_Select_Set += ", gm2.SDATE as gm2_SDATE"
        Sql_Select_Set += ", gm3.GENGO as gm3_GENGO"
        Sql_Select_Set += ", gm3.SDATE as gm3_SDATE"

        ' Three months before gﾈﾝｹﾞﾂ when the number is 0, 999 or 1 to 299, and two months before
        ' for every other number. Example: month 2020/05/01 gives 2020/02/01 for number 150 and
        ' 2020/03/01 for number 300. IIf evaluates both DateAdd calls and returns Object, which is
        ' converted back to Date.
        Dim 前3ヶ月 As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or
                                  gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                                  DateAdd("m", -3, gﾈﾝｹﾞﾂ),
                                  DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' The Date is concatenated using the default string conversion, so the text in stuki
        ' depends on the server's current culture settings.
        Sql_Select_Set += ",'" & 前3ヶ月 & "' as stuki"

        Sql_Select_Set += " from HENYFINP1 as tb1"

        ' An inner join, so a tb1 row without a tb2 row on all three keys is left out of the
        ' report entirely.
        Sql_Select_Set += " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' Left joins keep each tb1 row even when a master row is missing, and the related columns
        ' then come back NULL. More than one match would duplicate the report row.
        Sql_Select_Set += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        Sql_Select_Set += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' are considered for the print flag and the check date and
        ' time.
        Sql_Select_Set += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The string is converted to a Date for the comparison, so this branch is taken only when
        ' gﾈﾝﾄﾞ is exactly 2019/01/01. In that case gm1 looks up the era covering five months
        ' later, 2019/06/01, instead of gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' GENGO ranges are compared as yyyyMMdd strings, which order the same way as the dates.
        ' gm2 matches the era covering gﾈﾝｹﾞﾂ, and gm3 matches the era covering 前3ヶ月.
        Sql_Select_Set += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        Sql_Select_Set += " left join GENGO as gm3 on gm3.SDATE <= '" & 前3ヶ月.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & 前3ヶ月.ToString("yyyyMMdd") & "'"

        ' NENDO is compared against the default string form of gﾈﾝﾄﾞ, while TCD is compared as a
        ' plain number. Only this year and this TCD are returned.
        Sql_Select_Set += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        Sql_Select_Set += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()

        ' Rows are sorted by the raw tb1.hcd, not by the oldhcd-based hm1_hcd shown in the report.
        Sql_Select_Set += " ORDER BY tb1.hcd "
        Sql_Select_Set += ";"

    End Function

    ''' <summary>
    ''' Sends a browser alert with the two texts on separate lines. JavaScriptStringEncode escapes
    ''' quotes, backslashes and line breaks so that each message stays inside the single-quoted
    ''' string.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        Dim s As New System.Text.StringBuilder

        s.Append("<script language=javascript>")
        s.Append("alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');")
        s.Append("<" & "/script>")

        ' The script is added to the response body at its current position. Nothing here clears
        ' the output written before it.
        Response.Write(s.ToString)

    End Sub

End Class
