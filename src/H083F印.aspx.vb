' Serves a PDF report for one prefecture and year. On each load the page reads the user's
' parameters from session state, builds one SELECT statement, runs it over ODBC, binds the first
' result table to a local report definition, and streams the rendered PDF bytes back as the whole
' response. Page_Load drives this flow. Sql_Select_Set reads the g-prefixed fields that Page_Load
' copies from the session, so those fields must be filled before the SQL is built. Errors other
' than the thread abort raised by ending the response are shown through JMsgBox as a browser
' alert, and Disconnect runs whichever way the Try block is left.
Imports Microsoft.Reporting.WebForms

Public Class H083F印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Per-request copies of the session parameters. A page object is created for each request, so
    ''' these are refilled on every Load and never carry values over from an earlier request.
    ''' </summary>
    Private guserid As String
    ''' <summary>
    ''' Used as a number in the WHERE clause and padded to two digits in gchkkey.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Decides the month offset for stuki in Sql_Select_Set and is padded to three digits in
    ''' gchkkey.
    ''' </summary>
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Shifted back two or three months to give stuki, and also used as the date for the gm2 GENGO
    ''' lookup.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Drives the NENDO filter, the four year-offset Wareki columns and the gm1 GENGO lookup in
    ''' Sql_Select_Set.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    Private gmenu As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer

    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    ''' <summary>
    ''' Built in Page_Load as a fixed-order string made from the year, month, prefecture, insurer
    ''' and division values.
    ''' </summary>
    Dim gchkkey As String
    ''' <summary>
    ''' Declared with upper bound 8, so it holds nine elements, indices 0 to 8.
    ''' </summary>
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Its GetWareki method supplies the Wareki columns that Sql_Select_Set embeds in the query.
    ''' </summary>
    Private cm As New ClsCommon
    ''' <summary>
    ''' Starts as a default value. Page_Load replaces it with the session copy before any field is
    ''' read from it.
    ''' </summary>
    Private pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Handles every load, postbacks included. It checks the session, copies the parameters, builds
    ''' and runs the query, renders the report to PDF, and ends the response so that no page markup
    ''' follows the PDF bytes.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing Param entry means the session has expired or the user never logged in.
        ' Response.Redirect with one argument ends the response, so none of the code below runs
        ' for such a request.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else            'ログインユーザー情報
            ' If the session holds a value of a different type, this cast throws outside the Try
            ' below, so the error is not turned into an alert.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' These copies must come before Sql_Select_Set is called, because that function reads only
        ' the fields and never reads pm.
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
        ' The parts are concatenated in fixed widths: year as yyyy, year-month as yyyyMM, then
        ' two, three and two digits. For example, year 2020/04/01, month 2020/05/01, prefecture
        ' 13, insurer 5 and division 1 give "20202020051300501". The d2 and d3 formats only pad,
        ' so a value of 100 or more widens its part and shifts every later part.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        'ReportViewerのパス
        Dim ServerPath As String
        ' Maps the application root to its physical folder. The report definition file is looked
        ' up in that folder by name.
        ServerPath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        Dim con As OdbcDbIf = New OdbcDbIf
        ' This empty DataSet is replaced by the one ExecuteSql3 returns, so only the returned one
        ' reaches the report.
        Dim ds As New DataSet("DataSet1")
        Dim RptDS As New ReportDataSource

        Dim OSQL As String
        ' The SQL is built before the Try, so an exception from GetWareki or from string building
        ' leaves the page unhandled and never reaches JMsgBox.
        OSQL = Sql_Select_Set()
        Try
            ' Connects to the connection named "kokuho". If this throws, the Finally still calls
            ' Disconnect.
            con.Connect("kokuho")
            ' The report binds only Tables(0) of the returned set, so the query must keep
            ' returning its single result as the first table.
            ds = con.ExecuteSql3(OSQL, -1)

            'ReportViewer control の reset
            ReportViewer1.Reset()

            'report file の設定
            ReportViewer1.LocalReport.ReportPath = ServerPath + "H083F印.rdlc"

            'データソースの設定
            RptDS.Name = "DataSet1"
            ' The data source name must match the dataset name declared inside the rdlc file.
            ' Otherwise the report cannot find its fields, and rendering fails.
            RptDS.Value = ds.Tables(0)

            ' Reset just above cleared any earlier data sources, so this Add leaves exactly one
            ' "DataSet1" source even on a postback.
            ReportViewer1.LocalReport.DataSources.Add(RptDS)
            ' Renders the whole report to PDF in memory. The Nothing arguments skip the device
            ' settings and discard the output values: MIME type, encoding, file extension, stream
            ' names and warnings.
            Dim output As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            ' The content type is set before the bytes are written, so the browser treats the body
            ' as a PDF rather than HTML.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(output)
            ' Response.End flushes the PDF and stops the request by raising ThreadAbortException,
            ' which the first Catch below absorbs.
            Response.End()

            ds.Dispose()
            RptDS = Nothing

        Catch tha As Threading.ThreadAbortException
        Catch ex As Exception
            ' Reports the failing step and the exception text as an alert written into the
            ' response. The page then continues to render normally after Load.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs whether the query succeeds, fails, or the response is ended by the thread
            ' abort, so the connection opened above is released in each case.
            con.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the full SELECT as one string. There is one row for each insurer that has rows in
    ''' both HENYFINP1 and HENYFINP2 for the chosen year and prefecture. Each row carries the two
    ''' tables' H-columns, scalar subqueries into HENY09F32, literal Wareki and stuki columns, and
    ''' names and dates from left-joined master tables.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim m_rtn As String = ""

        m_rtn = "select "
        ' The key columns get tb1_ aliases like every other tb1 column. The report can therefore
        ' tell tb1 values from tb2 values even where the two tables share a column name.
        m_rtn = m_rtn & " tb1.TCD as tb1_TCD" '' 道府県番号
        m_rtn = m_rtn & ",tb1.HCD as tb1_HCD" '' 保険者コード
        m_rtn = m_rtn & ",tb1.NENDO as tb1_NENDO" '' 処理年度

        ' The tb1 blocks follow a pattern: prefix H1 or H2, a two-digit group (11 to 18, then 10
        ' and 19), and items 01 to 09. That gives 90 columns per prefix and 180 from tb1.
        m_rtn = m_rtn & ",tb1.H101101 as tb1_H101101" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101102 as tb1_H101102" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101103 as tb1_H101103" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101104 as tb1_H101104" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101105 as tb1_H101105" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101106 as tb1_H101106" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101107 as tb1_H101107" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101108 as tb1_H101108" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101109 as tb1_H101109" ' １０１１０１　％
        m_rtn = m_rtn & ",tb1.H101201 as tb1_H101201" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101202 as tb1_H101202" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101203 as tb1_H101203" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101204 as tb1_H101204" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101205 as tb1_H101205" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101206 as tb1_H101206" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101207 as tb1_H101207" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101208 as tb1_H101208" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101209 as tb1_H101209" ' １０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H101301 as tb1_H101301" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101302 as tb1_H101302" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101303 as tb1_H101303" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101304 as tb1_H101304" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101305 as tb1_H101305" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101306 as tb1_H101306" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101307 as tb1_H101307" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101308 as tb1_H101308" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101309 as tb1_H101309" ' １０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H101401 as tb1_H101401" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101402 as tb1_H101402" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101403 as tb1_H101403" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101404 as tb1_H101404" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101405 as tb1_H101405" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101406 as tb1_H101406" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101407 as tb1_H101407" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101408 as tb1_H101408" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101409 as tb1_H101409" ' １０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H101501 as tb1_H101501" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101502 as tb1_H101502" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101503 as tb1_H101503" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101504 as tb1_H101504" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101505 as tb1_H101505" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101506 as tb1_H101506" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101507 as tb1_H101507" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101508 as tb1_H101508" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101509 as tb1_H101509" ' １０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H101601 as tb1_H101601" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101602 as tb1_H101602" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101603 as tb1_H101603" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101604 as tb1_H101604" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101605 as tb1_H101605" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101606 as tb1_H101606" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101607 as tb1_H101607" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101608 as tb1_H101608" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101609 as tb1_H101609" ' １０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H101701 as tb1_H101701" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101702 as tb1_H101702" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101703 as tb1_H101703" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101704 as tb1_H101704" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101705 as tb1_H101705" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101706 as tb1_H101706" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101707 as tb1_H101707" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101708 as tb1_H101708" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101709 as tb1_H101709" ' １０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H101801 as tb1_H101801" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101802 as tb1_H101802" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101803 as tb1_H101803" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101804 as tb1_H101804" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101805 as tb1_H101805" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101806 as tb1_H101806" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101807 as tb1_H101807" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101808 as tb1_H101808" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101809 as tb1_H101809" ' １０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H101001 as tb1_H101001" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101002 as tb1_H101002" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101003 as tb1_H101003" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101004 as tb1_H101004" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101005 as tb1_H101005" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101006 as tb1_H101006" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101007 as tb1_H101007" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101008 as tb1_H101008" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101009 as tb1_H101009" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101901 as tb1_H101901" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101902 as tb1_H101902" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101903 as tb1_H101903" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101904 as tb1_H101904" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101905 as tb1_H101905" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101906 as tb1_H101906" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101907 as tb1_H101907" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101908 as tb1_H101908" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H101909 as tb1_H101909" ' 　　０１　％
        ' The H2 prefix repeats the H1 layout exactly: the same ten groups in the same order, each
        ' with items 01 to 09.
        m_rtn = m_rtn & ",tb1.H201101 as tb1_H201101" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201102 as tb1_H201102" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201103 as tb1_H201103" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201104 as tb1_H201104" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201105 as tb1_H201105" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201106 as tb1_H201106" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201107 as tb1_H201107" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201108 as tb1_H201108" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201109 as tb1_H201109" ' ２０１１０１　％
        m_rtn = m_rtn & ",tb1.H201201 as tb1_H201201" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201202 as tb1_H201202" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201203 as tb1_H201203" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201204 as tb1_H201204" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201205 as tb1_H201205" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201206 as tb1_H201206" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201207 as tb1_H201207" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201208 as tb1_H201208" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201209 as tb1_H201209" ' ２０\１２\０１　％
        m_rtn = m_rtn & ",tb1.H201301 as tb1_H201301" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201302 as tb1_H201302" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201303 as tb1_H201303" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201304 as tb1_H201304" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201305 as tb1_H201305" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201306 as tb1_H201306" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201307 as tb1_H201307" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201308 as tb1_H201308" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201309 as tb1_H201309" ' ２０\１３\０１　％
        m_rtn = m_rtn & ",tb1.H201401 as tb1_H201401" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201402 as tb1_H201402" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201403 as tb1_H201403" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201404 as tb1_H201404" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201405 as tb1_H201405" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201406 as tb1_H201406" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201407 as tb1_H201407" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201408 as tb1_H201408" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201409 as tb1_H201409" ' ２０\１４\０１　％
        m_rtn = m_rtn & ",tb1.H201501 as tb1_H201501" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201502 as tb1_H201502" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201503 as tb1_H201503" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201504 as tb1_H201504" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201505 as tb1_H201505" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201506 as tb1_H201506" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201507 as tb1_H201507" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201508 as tb1_H201508" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201509 as tb1_H201509" ' ２０\１５\０１　％
        m_rtn = m_rtn & ",tb1.H201601 as tb1_H201601" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201602 as tb1_H201602" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201603 as tb1_H201603" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201604 as tb1_H201604" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201605 as tb1_H201605" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201606 as tb1_H201606" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201607 as tb1_H201607" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201608 as tb1_H201608" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201609 as tb1_H201609" ' ２０\１６\０１　％
        m_rtn = m_rtn & ",tb1.H201701 as tb1_H201701" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201702 as tb1_H201702" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201703 as tb1_H201703" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201704 as tb1_H201704" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201705 as tb1_H201705" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201706 as tb1_H201706" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201707 as tb1_H201707" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201708 as tb1_H201708" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201709 as tb1_H201709" ' ２０\１７\０１　％
        m_rtn = m_rtn & ",tb1.H201801 as tb1_H201801" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201802 as tb1_H201802" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201803 as tb1_H201803" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201804 as tb1_H201804" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201805 as tb1_H201805" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201806 as tb1_H201806" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201807 as tb1_H201807" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201808 as tb1_H201808" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201809 as tb1_H201809" ' ２０\１８\０１　％
        m_rtn = m_rtn & ",tb1.H201001 as tb1_H201001" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201002 as tb1_H201002" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201003 as tb1_H201003" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201004 as tb1_H201004" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201005 as tb1_H201005" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201006 as tb1_H201006" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201007 as tb1_H201007" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201008 as tb1_H201008" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201009 as tb1_H201009" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201901 as tb1_H201901" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201902 as tb1_H201902" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201903 as tb1_H201903" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201904 as tb1_H201904" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201905 as tb1_H201905" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201906 as tb1_H201906" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201907 as tb1_H201907" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201908 as tb1_H201908" ' 　　０１　％
        m_rtn = m_rtn & ",tb1.H201909 as tb1_H201909" ' 　　０１　％

        ' The tb2 blocks use prefixes H3 and H4 and have no group 16. Each prefix therefore gives
        ' 81 columns, and the result has no tb2_H3016xx or tb2_H4016xx columns.
        m_rtn = m_rtn & ",tb2.H301101 as tb2_H301101" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301102 as tb2_H301102" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301103 as tb2_H301103" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301104 as tb2_H301104" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301105 as tb2_H301105" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301106 as tb2_H301106" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301107 as tb2_H301107" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301108 as tb2_H301108" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301109 as tb2_H301109" ' 　３０１１０１　％
        m_rtn = m_rtn & ",tb2.H301201 as tb2_H301201" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301202 as tb2_H301202" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301203 as tb2_H301203" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301204 as tb2_H301204" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301205 as tb2_H301205" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301206 as tb2_H301206" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301207 as tb2_H301207" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301208 as tb2_H301208" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301209 as tb2_H301209" ' 　３０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H301301 as tb2_H301301" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301302 as tb2_H301302" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301303 as tb2_H301303" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301304 as tb2_H301304" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301305 as tb2_H301305" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301306 as tb2_H301306" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301307 as tb2_H301307" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301308 as tb2_H301308" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301309 as tb2_H301309" ' 　３０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H301401 as tb2_H301401" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301402 as tb2_H301402" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301403 as tb2_H301403" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301404 as tb2_H301404" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301405 as tb2_H301405" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301406 as tb2_H301406" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301407 as tb2_H301407" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301408 as tb2_H301408" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301409 as tb2_H301409" ' 　３０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H301501 as tb2_H301501" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301502 as tb2_H301502" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301503 as tb2_H301503" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301504 as tb2_H301504" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301505 as tb2_H301505" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301506 as tb2_H301506" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301507 as tb2_H301507" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301508 as tb2_H301508" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301509 as tb2_H301509" ' 　３０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H301701 as tb2_H301701" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301702 as tb2_H301702" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301703 as tb2_H301703" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301704 as tb2_H301704" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301705 as tb2_H301705" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301706 as tb2_H301706" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301707 as tb2_H301707" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301708 as tb2_H301708" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301709 as tb2_H301709" ' 　３０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H301801 as tb2_H301801" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301802 as tb2_H301802" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301803 as tb2_H301803" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301804 as tb2_H301804" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301805 as tb2_H301805" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301806 as tb2_H301806" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301807 as tb2_H301807" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301808 as tb2_H301808" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301809 as tb2_H301809" ' 　３０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H301001 as tb2_H301001" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301002 as tb2_H301002" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301003 as tb2_H301003" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301004 as tb2_H301004" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301005 as tb2_H301005" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301006 as tb2_H301006" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301007 as tb2_H301007" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301008 as tb2_H301008" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301009 as tb2_H301009" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301901 as tb2_H301901" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301902 as tb2_H301902" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301903 as tb2_H301903" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301904 as tb2_H301904" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301905 as tb2_H301905" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301906 as tb2_H301906" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301907 as tb2_H301907" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301908 as tb2_H301908" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H301909 as tb2_H301909" ' 　　０１　％
        ' H4 follows the same nine-group layout as H3, so any report field added for one prefix
        ' needs the matching column for the other.
        m_rtn = m_rtn & ",tb2.H401101 as tb2_H401101" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401102 as tb2_H401102" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401103 as tb2_H401103" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401104 as tb2_H401104" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401105 as tb2_H401105" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401106 as tb2_H401106" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401107 as tb2_H401107" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401108 as tb2_H401108" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401109 as tb2_H401109" ' 　４０１１０１　％
        m_rtn = m_rtn & ",tb2.H401201 as tb2_H401201" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401202 as tb2_H401202" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401203 as tb2_H401203" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401204 as tb2_H401204" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401205 as tb2_H401205" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401206 as tb2_H401206" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401207 as tb2_H401207" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401208 as tb2_H401208" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401209 as tb2_H401209" ' 　４０\１２\０１　％
        m_rtn = m_rtn & ",tb2.H401301 as tb2_H401301" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401302 as tb2_H401302" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401303 as tb2_H401303" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401304 as tb2_H401304" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401305 as tb2_H401305" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401306 as tb2_H401306" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401307 as tb2_H401307" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401308 as tb2_H401308" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401309 as tb2_H401309" ' 　４０\１３\０１　％
        m_rtn = m_rtn & ",tb2.H401401 as tb2_H401401" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401402 as tb2_H401402" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401403 as tb2_H401403" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401404 as tb2_H401404" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401405 as tb2_H401405" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401406 as tb2_H401406" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401407 as tb2_H401407" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401408 as tb2_H401408" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401409 as tb2_H401409" ' 　４０\１４\０１　％
        m_rtn = m_rtn & ",tb2.H401501 as tb2_H401501" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401502 as tb2_H401502" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401503 as tb2_H401503" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401504 as tb2_H401504" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401505 as tb2_H401505" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401506 as tb2_H401506" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401507 as tb2_H401507" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401508 as tb2_H401508" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401509 as tb2_H401509" ' 　４０\１５\０１　％
        m_rtn = m_rtn & ",tb2.H401701 as tb2_H401701" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401702 as tb2_H401702" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401703 as tb2_H401703" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401704 as tb2_H401704" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401705 as tb2_H401705" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401706 as tb2_H401706" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401707 as tb2_H401707" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401708 as tb2_H401708" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401709 as tb2_H401709" ' 　４０\１７\０１　％
        m_rtn = m_rtn & ",tb2.H401801 as tb2_H401801" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401802 as tb2_H401802" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401803 as tb2_H401803" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401804 as tb2_H401804" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401805 as tb2_H401805" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401806 as tb2_H401806" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401807 as tb2_H401807" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401808 as tb2_H401808" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401809 as tb2_H401809" ' 　４０\１８\０１　％
        m_rtn = m_rtn & ",tb2.H401001 as tb2_H401001" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401002 as tb2_H401002" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401003 as tb2_H401003" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401004 as tb2_H401004" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401005 as tb2_H401005" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401006 as tb2_H401006" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401007 as tb2_H401007" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401008 as tb2_H401008" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401009 as tb2_H401009" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401901 as tb2_H401901" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401902 as tb2_H401902" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401903 as tb2_H401903" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401904 as tb2_H401904" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401905 as tb2_H401905" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401906 as tb2_H401906" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401907 as tb2_H401907" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401908 as tb2_H401908" ' 　　０１　％
        m_rtn = m_rtn & ",tb2.H401909 as tb2_H401909" ' 　　０１　％

        'データ有・無による表示処理を追加するための副問合せ
        m_rtn = m_rtn & ",(select H1141 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1141" '糖尿病重複服薬者数
        ' Each subquery is correlated to the current tb1 row by NENDO, TCD and HCD. It yields NULL
        ' when HENY09F32 has no matching row, and it raises an error when more than one row
        ' matches.
        m_rtn = m_rtn & ",(select H1142 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1142" '高血圧症重複服薬者数
        m_rtn = m_rtn & ",(select H1143 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1143" '脂質異常症重複服薬者数
        m_rtn = m_rtn & ",(select H1144 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1144"  '糖尿病 + 高血圧症合算
        m_rtn = m_rtn & ",(select H1145 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1145"  '糖尿病 + 脂質異常症合算
        m_rtn = m_rtn & ",(select H1146 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1146" '高血圧症 + 脂質異常症合算
        m_rtn = m_rtn & ",(select H1148 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1148"  '糖尿病 + 高血圧症 + 脂質異常症合算
        m_rtn = m_rtn & ",(select H1149 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H1149"  'いずれも重複なし
        ' The H2 set of subqueries repeats the H1 pattern: items 41 to 46, then 48 and 49, with no
        ' 47.
        m_rtn = m_rtn & ",(select H2141 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2141"  '糖尿病併用処方者数
        m_rtn = m_rtn & ",(select H2142 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2142"  '高血圧症併用処方者数
        m_rtn = m_rtn & ",(select H2143 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2143"  '脂質異常症併用処方者数
        m_rtn = m_rtn & ",(select H2144 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2144" '糖尿病 + 高血圧症 合算
        m_rtn = m_rtn & ",(select H2145 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2145" '糖尿病 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H2146 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2146" '高血圧症 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H2148 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2148" '糖尿病 + 高血圧症 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H2149 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H2149" 'いずれも重複なし
        ' The H3 and H4 sets contain only items 41 to 45, 48 and 49, so the result has no H3146 or
        ' H4146 column.
        m_rtn = m_rtn & ",(select H3141 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3141" '糖尿病重複処方者数
        m_rtn = m_rtn & ",(select H3142 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3142" '高血圧症重複処方者数
        m_rtn = m_rtn & ",(select H3143 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3143" '脂質異常症重複処方者数

        m_rtn = m_rtn & ",(select H3144 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3144" '糖尿病 + 高血圧症 合算
        m_rtn = m_rtn & ",(select H3145 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3145" '糖尿病 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H3148 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3148" '糖尿病 + 高血圧症 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H3149 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H3149" 'いずれも重複なし

        m_rtn = m_rtn & ",(select H4141 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4141" '糖尿病重複医療者数
        m_rtn = m_rtn & ",(select H4142 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4142" '高血圧症重複医療者数
        m_rtn = m_rtn & ",(select H4143 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4143" '脂質異常症重複医療者数

        m_rtn = m_rtn & ",(select H4144 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4144" '糖尿病 + 高血圧症 合算
        m_rtn = m_rtn & ",(select H4145 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4145" '糖尿病 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H4148 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4148" '糖尿病 + 高血圧症 + 脂質異常症 合算
        m_rtn = m_rtn & ",(select H4149 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H4149" 'いずれも重複なし
        ' H0151 stands alone, outside the 41 to 49 pattern, and is fetched with the same three-key
        ' correlation.
        m_rtn = m_rtn & ",(select H0151 from HENY09F32 where " _
                      & " NENDO=tb1.NENDO" _
                      & "  and  TCD=tb1.TCD" _
                      & "  and  HCD=tb1.HCD) as H0151" '0151
        ' Four literal columns hold GetWareki results for the selected year shifted by -2, -1, 0
        ' and +1 years, with all spaces removed. For gﾈﾝﾄﾞ 2020/04/01 the dates passed are
        ' 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01. Each value is placed inside single
        ' quotes, so the database returns it unchanged on every row.
        m_rtn = m_rtn & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        m_rtn = m_rtn & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        m_rtn = m_rtn & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        m_rtn = m_rtn & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        m_rtn = m_rtn & ", hm1.TNM as hm1_TNM"
        m_rtn = m_rtn & ", hm1.HNM as hm1_HNM"
        m_rtn = m_rtn & ", tm1.TNM as tm1_TNM"
        ' The code is formatted as three digits with leading zeros, for example 7 becomes '007'.
        ' oldhcd is used when it is greater than zero. A zero or NULL oldhcd makes the condition
        ' false, so hcd is used instead.
        m_rtn = m_rtn & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' jm1 is a left join, so these status columns are NULL for insurers without a matching 状況F
        ' row.
        m_rtn = m_rtn & ", jm1.印刷F as jm1_印刷F"

        m_rtn = m_rtn & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time of day is passed to the report, as 24-hour text such as '14:05:09'.
        m_rtn = m_rtn & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 are the GENGO rows whose date range covers the selected year, the
        ' selected month and stuki, in that order. Each is NULL when no range covers its date.
        m_rtn = m_rtn & ", gm1.GENGO as gm1_GENGO"
        m_rtn = m_rtn & ", gm1.SDATE as gm1_SDATE"
        m_rtn = m_rtn & ", gm2.GENGO as gm2_GENGO"
        m_rtn = m_rtn & ", gm2.SDATE as gm2_SDATE"
        m_rtn = m_rtn & ", gm3.GENGO as gm3_GENGO"
        m_rtn = m_rtn & ", gm3.SDATE as gm3_SDATE"

        Dim stuki As Date
        ' And binds tighter than Or here, so the test is (1 to 299) or 0 or 999. Those insurer
        ' numbers go back three months, and every other number goes back two. With gﾈﾝｹﾞﾂ
        ' 2020/05/01, insurer 150 gives 2020/02/01 and insurer 300 gives 2020/03/01. IIf evaluates
        ' both DateAdd calls before choosing.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is turned into text with the server's current culture format, so the format of
        ' the stuki column follows that setting.
        m_rtn = m_rtn & ",'" & stuki & "' as stuki"

        m_rtn = m_rtn & " from HENYFINP1 as tb1"

        ' Because this is an inner join, an insurer that has a HENYFINP1 row but no HENYFINP2 row
        ' for the same year and prefecture is left out of the report entirely.
        m_rtn = m_rtn & " inner join HENYFINP2 as tb2"
        m_rtn = m_rtn & " on tb1.NENDO =  tb2.NENDO"
        m_rtn = m_rtn & " and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The master-table joins are left joins, so a missing master row gives NULL names but
        ' keeps the insurer's data row.
        m_rtn = m_rtn & " left join 保険者マスタ as hm1"
        m_rtn = m_rtn & " on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"

        m_rtn = m_rtn & " left join 都道府県ﾏｽﾀ as tm1"
        m_rtn = m_rtn & " on tm1.TCD = tb1.TCD"

        ' The DIV='H' condition limits the join to status rows of that division. If several rows
        ' still match, the insurer's row appears once per match.
        m_rtn = m_rtn & " left join 状況F as jm1"
        m_rtn = m_rtn & " on jm1.NENDO=tb1.NENDO"
        m_rtn = m_rtn & " and jm1.TCD=tb1.TCD"
        m_rtn = m_rtn & " and jm1.HCD=tb1.HCD"
        m_rtn = m_rtn & " and jm1.DIV='H'"

        ' A Date is compared with the string here, which VB converts to a Date. Only for year
        ' 2019/01/01 is the gm1 lookup date moved five months later, to 20190601. Every other year
        ' is looked up on its own date.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            m_rtn = m_rtn & " left join GENGO as gm1"
            m_rtn = m_rtn & " on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            m_rtn = m_rtn & " left join GENGO as gm1"
            ' Dates are written as yyyyMMdd and compared as text with SDATE and EDATE. Fixed-width
            ' digit strings sort in the same order as the dates, so the range test holds. If two
            ' GENGO ranges overlap one date, each tb1 row is repeated.
            m_rtn = m_rtn & " on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        m_rtn = m_rtn & " left join GENGO as gm2"
        ' gm2 uses the selected month exactly as passed in the session, without any offset.
        m_rtn = m_rtn & " on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        m_rtn = m_rtn & " left join GENGO as gm3"
        ' gm3 uses the shifted stuki date, so for a month near the start of a range it can match
        ' an earlier GENGO row than gm2.
        m_rtn = m_rtn & " on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The year filter embeds gﾈﾝﾄﾞ as quoted text produced by the current culture's date
        ' format, while TCD is compared as a bare number. Only rows for this one year and
        ' prefecture are returned.
        m_rtn = m_rtn & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                      & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' Sorting by hcd sets the order in which insurers appear in the report's rows.
        m_rtn = m_rtn & " ORDER BY tb1.hcd "
        m_rtn = m_rtn & ";"

        ' The built text is returned by assigning to the function name. Page_Load passes it
        ' unchanged to ExecuteSql3.
        Sql_Select_Set = m_rtn

    End Function
    ''' <summary>
    ''' Writes an alert script straight into the response. Both messages are encoded for a
    ''' single-quoted JavaScript string, and the "\n" between them becomes a line break in the
    ''' alert.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim m_msg As String

        m_msg = "<script language=javascript>"
        m_msg = m_msg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        m_msg = m_msg & "</script>"

        ' When called from Page_Load, this script is written before the page's own markup, because
        ' the page renders only after Load finishes.
        Response.Write(m_msg)
    End Sub

End Class
