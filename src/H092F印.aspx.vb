' Serves a PDF rendering of the local report H092F印.rdlc for one year and one prefecture code,
' built from the selection parameters kept in the session. Page_Load copies the Param_Struct held
' in Session("Param") into page fields, then calls Sql_Select_Set to build a single SELECT from
' those fields. It runs that SELECT over the "kokuho" ODBC connection, binds the first result
' table to ReportViewer1 as DataSet1, renders it to PDF and writes the bytes as the whole
' response. Sql_Select_Set reads the fields that Page_Load fills, so it must only be called after
' they are copied. Any failure other than the request ending is shown through JMsgBox as a script
' alert in place of a PDF.
Imports System.Threading
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms

Public Class H092F印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page-level copies of the session parameters. They are refilled from pm on every load, so
    ''' they hold no state between requests.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer      '都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer           '保険者番号
    ''' <summary>
    ''' Processing year-month. Its "yyyyMM" form goes into gchkkey, its "yyyyMMdd" form selects the
    ''' gm2 era row, and it is the base for the stuki date.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date                  '処理年月
    ''' <summary>
    ''' Year value. It selects tb1.NENDO in the WHERE clause, drives the gm1 era join, and is the
    ''' base for the four Wareki columns.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date                      '年度
    Dim gdiv As Integer                 '検索区部分(H)
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String
    ''' <summary>
    ''' VB bounds are inclusive, so this array holds nine elements, indexes 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Helper instance whose GetWareki output is embedded as literal columns in the report query.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Stays Nothing until Page_Load finds a value in Session("Param").
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = Nothing

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        'セッション情報の取得
        If Session("Param") Is Nothing Then
            ' Response.Redirect with the default end-response behaviour ends the request here. The
            ' field copies below are therefore never reached with pm still Nothing.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Session("Param") must hold a ClsCommon.Param_Struct. Any other type makes CType
            ' throw before the Try block is entered.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid

        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu

        gikbn1 = pm.gikbn1              '一覧項目選択1(0:内容表示　1;件数表示)
        gikbn2 = pm.gikbn2              '一覧項目選択2
        gikbn3 = pm.gikbn3              '一覧項目選択3
        gskbn1 = pm.gskbn1              '作表選択1(C:地区　c:地区累計　S:市町　s:市町累計）
        gskbn2 = pm.gskbn2              '作表選択2
        gskbn3 = pm.gskbn3              '作表選択3

        ' Key built by plain concatenation of fixed-width parts. For example, year 2019,
        ' year-month 2019/06, prefecture 5, insurer 12 and div 3 give "2019" & "201906" & "05" &
        ' "012" & "03" = "20192019060501203". A value wider than its pad, such as an insurer
        ' number of 1234, widens the key and shifts every later part.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'レポート用データ取得
        Dim mpath As String
        ' MapPath of the application path plus "/" yields the physical root folder with a trailing
        ' separator. The report file name can then be appended directly.
        mpath = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        ' Opened inside the Try block and closed in Finally, so every path out of the Try releases
        ' the connection.
        Dim odbc As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rds As New ReportDataSource

        ' The SQL is built before the Try block. An exception thrown while building it is
        ' therefore not caught by the handlers below.
        Dim sql As String = Sql_Select_Set()

        Try
            odbc.Connect("kokuho")
            ' The DataSet returned here replaces the one created above. Only its first table is
            ' used later.
            ds = odbc.ExecuteSql3(sql, -1)

            ' Reset clears any earlier report definition and data sources on the viewer before the
            ' path and the single DataSet1 source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = mpath & "H092F印.rdlc"

            ' ReportViewer matches data sources to the report's datasets by name, so this must
            ' equal the dataset name defined in H092F印.rdlc.
            rds.Name = "DataSet1"     'データセット名
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            '★以下印刷⇒ＰＤF出力
            Dim pdfBytes As Byte() = ReportViewer1.LocalReport.Render("PDF")

            ds.Dispose()
            rds = Nothing

            ' The PDF bytes become the response body. Response.End then stops the page so that no
            ' page markup is appended after the binary data.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(pdfBytes)
            ' Response.End raises ThreadAbortException. The empty handler below absorbs it as the
            ' normal success path, and the Finally block still disconnects.
            Response.End()

        Catch ex2 As ThreadAbortException

        Catch ex As Exception
            ' Any other failure, from the connection, the query or rendering, is turned into a
            ' browser alert that carries the exception message. No PDF is sent in that case.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            ' Runs on success, on the Response.End abort and on error, so the connection is
            ' released however the Try block exits.
            odbc.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SELECT that yields a row for each insurer code (HCD) found in both HENYFINP1 and
    ''' HENYFINP2 for the selected year and prefecture. Every tb1 and tb2 column is aliased with its
    ''' table prefix, so the two tables' columns stay distinct in the result. Year, prefecture and
    ''' dates are concatenated into the text as literals from the page fields.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sql As String = ""
        sql = "select "
        sql &= " tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.NENDO as tb1_NENDO"

        ' The tb1 H1 block covers groups 1 through 8 with items 01 to 09, then group 0 and group
        ' 9. The H2 block below follows the same layout.
        sql &= ",tb1.H101101 as tb1_H101101"
        sql &= ",tb1.H101102 as tb1_H101102"
        sql &= ",tb1.H101103 as tb1_H101103"
        sql &= ",tb1.H101104 as tb1_H101104"
        sql &= ",tb1.H101105 as tb1_H101105"
        sql &= ",tb1.H101106 as tb1_H101106"
        sql &= ",tb1.H101107 as tb1_H101107"
        sql &= ",tb1.H101108 as tb1_H101108"
        sql &= ",tb1.H101109 as tb1_H101109"
        sql &= ",tb1.H101201 as tb1_H101201"
        sql &= ",tb1.H101202 as tb1_H101202"
        sql &= ",tb1.H101203 as tb1_H101203"
        sql &= ",tb1.H101204 as tb1_H101204"
        sql &= ",tb1.H101205 as tb1_H101205"
        sql &= ",tb1.H101206 as tb1_H101206"
        sql &= ",tb1.H101207 as tb1_H101207"
        sql &= ",tb1.H101208 as tb1_H101208"
        sql &= ",tb1.H101209 as tb1_H101209"
        sql &= ",tb1.H101301 as tb1_H101301"
        sql &= ",tb1.H101302 as tb1_H101302"
        sql &= ",tb1.H101303 as tb1_H101303"
        sql &= ",tb1.H101304 as tb1_H101304"
        sql &= ",tb1.H101305 as tb1_H101305"
        sql &= ",tb1.H101306 as tb1_H101306"
        sql &= ",tb1.H101307 as tb1_H101307"
        sql &= ",tb1.H101308 as tb1_H101308"
        sql &= ",tb1.H101309 as tb1_H101309"
        sql &= ",tb1.H101401 as tb1_H101401"
        sql &= ",tb1.H101402 as tb1_H101402"
        sql &= ",tb1.H101403 as tb1_H101403"
        sql &= ",tb1.H101404 as tb1_H101404"
        sql &= ",tb1.H101405 as tb1_H101405"
        sql &= ",tb1.H101406 as tb1_H101406"
        sql &= ",tb1.H101407 as tb1_H101407"
        sql &= ",tb1.H101408 as tb1_H101408"
        sql &= ",tb1.H101409 as tb1_H101409"
        sql &= ",tb1.H101501 as tb1_H101501"
        sql &= ",tb1.H101502 as tb1_H101502"
        sql &= ",tb1.H101503 as tb1_H101503"
        sql &= ",tb1.H101504 as tb1_H101504"
        sql &= ",tb1.H101505 as tb1_H101505"
        sql &= ",tb1.H101506 as tb1_H101506"
        sql &= ",tb1.H101507 as tb1_H101507"
        sql &= ",tb1.H101508 as tb1_H101508"
        sql &= ",tb1.H101509 as tb1_H101509"
        sql &= ",tb1.H101601 as tb1_H101601"
        sql &= ",tb1.H101602 as tb1_H101602"
        sql &= ",tb1.H101603 as tb1_H101603"
        sql &= ",tb1.H101604 as tb1_H101604"
        sql &= ",tb1.H101605 as tb1_H101605"
        sql &= ",tb1.H101606 as tb1_H101606"
        sql &= ",tb1.H101607 as tb1_H101607"
        sql &= ",tb1.H101608 as tb1_H101608"
        sql &= ",tb1.H101609 as tb1_H101609"
        sql &= ",tb1.H101701 as tb1_H101701"
        sql &= ",tb1.H101702 as tb1_H101702"
        sql &= ",tb1.H101703 as tb1_H101703"
        sql &= ",tb1.H101704 as tb1_H101704"
        sql &= ",tb1.H101705 as tb1_H101705"
        sql &= ",tb1.H101706 as tb1_H101706"
        sql &= ",tb1.H101707 as tb1_H101707"
        sql &= ",tb1.H101708 as tb1_H101708"
        sql &= ",tb1.H101709 as tb1_H101709"
        sql &= ",tb1.H101801 as tb1_H101801"
        sql &= ",tb1.H101802 as tb1_H101802"
        sql &= ",tb1.H101803 as tb1_H101803"
        sql &= ",tb1.H101804 as tb1_H101804"
        sql &= ",tb1.H101805 as tb1_H101805"
        sql &= ",tb1.H101806 as tb1_H101806"
        sql &= ",tb1.H101807 as tb1_H101807"
        sql &= ",tb1.H101808 as tb1_H101808"
        sql &= ",tb1.H101809 as tb1_H101809"

        sql &= ",tb1.H101001 as tb1_H101001"
        sql &= ",tb1.H101002 as tb1_H101002"
        sql &= ",tb1.H101003 as tb1_H101003"
        sql &= ",tb1.H101004 as tb1_H101004"
        sql &= ",tb1.H101005 as tb1_H101005"
        sql &= ",tb1.H101006 as tb1_H101006"
        sql &= ",tb1.H101007 as tb1_H101007"
        sql &= ",tb1.H101008 as tb1_H101008"
        sql &= ",tb1.H101009 as tb1_H101009"

        sql &= ",tb1.H101901 as tb1_H101901"
        sql &= ",tb1.H101902 as tb1_H101902"
        sql &= ",tb1.H101903 as tb1_H101903"
        sql &= ",tb1.H101904 as tb1_H101904"
        sql &= ",tb1.H101905 as tb1_H101905"
        sql &= ",tb1.H101906 as tb1_H101906"
        sql &= ",tb1.H101907 as tb1_H101907"
        sql &= ",tb1.H101908 as tb1_H101908"
        sql &= ",tb1.H101909 as tb1_H101909"

        sql &= ",tb1.H201101 as tb1_H201101"
        sql &= ",tb1.H201102 as tb1_H201102"
        sql &= ",tb1.H201103 as tb1_H201103"
        sql &= ",tb1.H201104 as tb1_H201104"
        sql &= ",tb1.H201105 as tb1_H201105"
        sql &= ",tb1.H201106 as tb1_H201106"
        sql &= ",tb1.H201107 as tb1_H201107"
        sql &= ",tb1.H201108 as tb1_H201108"
        sql &= ",tb1.H201109 as tb1_H201109"
        sql &= ",tb1.H201201 as tb1_H201201"
        sql &= ",tb1.H201202 as tb1_H201202"
        sql &= ",tb1.H201203 as tb1_H201203"
        sql &= ",tb1.H201204 as tb1_H201204"
        sql &= ",tb1.H201205 as tb1_H201205"
        sql &= ",tb1.H201206 as tb1_H201206"
        sql &= ",tb1.H201207 as tb1_H201207"
        sql &= ",tb1.H201208 as tb1_H201208"
        sql &= ",tb1.H201209 as tb1_H201209"
        sql &= ",tb1.H201301 as tb1_H201301"
        sql &= ",tb1.H201302 as tb1_H201302"
        sql &= ",tb1.H201303 as tb1_H201303"
        sql &= ",tb1.H201304 as tb1_H201304"
        sql &= ",tb1.H201305 as tb1_H201305"
        sql &= ",tb1.H201306 as tb1_H201306"
        sql &= ",tb1.H201307 as tb1_H201307"
        sql &= ",tb1.H201308 as tb1_H201308"
        sql &= ",tb1.H201309 as tb1_H201309"
        sql &= ",tb1.H201401 as tb1_H201401"
        sql &= ",tb1.H201402 as tb1_H201402"
        sql &= ",tb1.H201403 as tb1_H201403"
        sql &= ",tb1.H201404 as tb1_H201404"
        sql &= ",tb1.H201405 as tb1_H201405"
        sql &= ",tb1.H201406 as tb1_H201406"
        sql &= ",tb1.H201407 as tb1_H201407"
        sql &= ",tb1.H201408 as tb1_H201408"
        sql &= ",tb1.H201409 as tb1_H201409"
        sql &= ",tb1.H201501 as tb1_H201501"
        sql &= ",tb1.H201502 as tb1_H201502"
        sql &= ",tb1.H201503 as tb1_H201503"
        sql &= ",tb1.H201504 as tb1_H201504"
        sql &= ",tb1.H201505 as tb1_H201505"
        sql &= ",tb1.H201506 as tb1_H201506"
        sql &= ",tb1.H201507 as tb1_H201507"
        sql &= ",tb1.H201508 as tb1_H201508"
        sql &= ",tb1.H201509 as tb1_H201509"
        sql &= ",tb1.H201601 as tb1_H201601"
        sql &= ",tb1.H201602 as tb1_H201602"
        sql &= ",tb1.H201603 as tb1_H201603"
        sql &= ",tb1.H201604 as tb1_H201604"
        sql &= ",tb1.H201605 as tb1_H201605"
        sql &= ",tb1.H201606 as tb1_H201606"
        sql &= ",tb1.H201607 as tb1_H201607"
        sql &= ",tb1.H201608 as tb1_H201608"
        sql &= ",tb1.H201609 as tb1_H201609"
        sql &= ",tb1.H201701 as tb1_H201701"
        sql &= ",tb1.H201702 as tb1_H201702"
        sql &= ",tb1.H201703 as tb1_H201703"
        sql &= ",tb1.H201704 as tb1_H201704"
        sql &= ",tb1.H201705 as tb1_H201705"
        sql &= ",tb1.H201706 as tb1_H201706"
        sql &= ",tb1.H201707 as tb1_H201707"
        sql &= ",tb1.H201708 as tb1_H201708"
        sql &= ",tb1.H201709 as tb1_H201709"
        sql &= ",tb1.H201801 as tb1_H201801"
        sql &= ",tb1.H201802 as tb1_H201802"
        sql &= ",tb1.H201803 as tb1_H201803"
        sql &= ",tb1.H201804 as tb1_H201804"
        sql &= ",tb1.H201805 as tb1_H201805"
        sql &= ",tb1.H201806 as tb1_H201806"
        sql &= ",tb1.H201807 as tb1_H201807"
        sql &= ",tb1.H201808 as tb1_H201808"
        sql &= ",tb1.H201809 as tb1_H201809"

        sql &= ",tb1.H201001 as tb1_H201001"
        sql &= ",tb1.H201002 as tb1_H201002"
        sql &= ",tb1.H201003 as tb1_H201003"
        sql &= ",tb1.H201004 as tb1_H201004"
        sql &= ",tb1.H201005 as tb1_H201005"
        sql &= ",tb1.H201006 as tb1_H201006"
        sql &= ",tb1.H201007 as tb1_H201007"
        sql &= ",tb1.H201008 as tb1_H201008"
        sql &= ",tb1.H201009 as tb1_H201009"

        sql &= ",tb1.H201901 as tb1_H201901"
        sql &= ",tb1.H201902 as tb1_H201902"
        sql &= ",tb1.H201903 as tb1_H201903"
        sql &= ",tb1.H201904 as tb1_H201904"
        sql &= ",tb1.H201905 as tb1_H201905"
        sql &= ",tb1.H201906 as tb1_H201906"
        sql &= ",tb1.H201907 as tb1_H201907"
        sql &= ",tb1.H201908 as tb1_H201908"
        sql &= ",tb1.H201909 as tb1_H201909"

        ' The tb2 H3 and H4 blocks run through groups 1 to 5, then 7, 8, 0 and 9. Each group
        ' carries items 01 to 09.
        sql &= ",tb2.H301101 as tb2_H301101"
        sql &= ",tb2.H301102 as tb2_H301102"
        sql &= ",tb2.H301103 as tb2_H301103"
        sql &= ",tb2.H301104 as tb2_H301104"
        sql &= ",tb2.H301105 as tb2_H301105"
        sql &= ",tb2.H301106 as tb2_H301106"
        sql &= ",tb2.H301107 as tb2_H301107"
        sql &= ",tb2.H301108 as tb2_H301108"
        sql &= ",tb2.H301109 as tb2_H301109"
        sql &= ",tb2.H301201 as tb2_H301201"
        sql &= ",tb2.H301202 as tb2_H301202"
        sql &= ",tb2.H301203 as tb2_H301203"
        sql &= ",tb2.H301204 as tb2_H301204"
        sql &= ",tb2.H301205 as tb2_H301205"
        sql &= ",tb2.H301206 as tb2_H301206"
        sql &= ",tb2.H301207 as tb2_H301207"
        sql &= ",tb2.H301208 as tb2_H301208"
        sql &= ",tb2.H301209 as tb2_H301209"
        sql &= ",tb2.H301301 as tb2_H301301"
        sql &= ",tb2.H301302 as tb2_H301302"
        sql &= ",tb2.H301303 as tb2_H301303"
        sql &= ",tb2.H301304 as tb2_H301304"
        sql &= ",tb2.H301305 as tb2_H301305"
        sql &= ",tb2.H301306 as tb2_H301306"
        sql &= ",tb2.H301307 as tb2_H301307"
        sql &= ",tb2.H301308 as tb2_H301308"
        sql &= ",tb2.H301309 as tb2_H301309"
        sql &= ",tb2.H301401 as tb2_H301401"
        sql &= ",tb2.H301402 as tb2_H301402"
        sql &= ",tb2.H301403 as tb2_H301403"
        sql &= ",tb2.H301404 as tb2_H301404"
        sql &= ",tb2.H301405 as tb2_H301405"
        sql &= ",tb2.H301406 as tb2_H301406"
        sql &= ",tb2.H301407 as tb2_H301407"
        sql &= ",tb2.H301408 as tb2_H301408"
        sql &= ",tb2.H301409 as tb2_H301409"
        sql &= ",tb2.H301501 as tb2_H301501"
        sql &= ",tb2.H301502 as tb2_H301502"
        sql &= ",tb2.H301503 as tb2_H301503"
        sql &= ",tb2.H301504 as tb2_H301504"
        sql &= ",tb2.H301505 as tb2_H301505"
        sql &= ",tb2.H301506 as tb2_H301506"
        sql &= ",tb2.H301507 as tb2_H301507"
        sql &= ",tb2.H301508 as tb2_H301508"
        sql &= ",tb2.H301509 as tb2_H301509"

        sql &= ",tb2.H301701 as tb2_H301701"
        sql &= ",tb2.H301702 as tb2_H301702"
        sql &= ",tb2.H301703 as tb2_H301703"
        sql &= ",tb2.H301704 as tb2_H301704"
        sql &= ",tb2.H301705 as tb2_H301705"
        sql &= ",tb2.H301706 as tb2_H301706"
        sql &= ",tb2.H301707 as tb2_H301707"
        sql &= ",tb2.H301708 as tb2_H301708"
        sql &= ",tb2.H301709 as tb2_H301709"
        sql &= ",tb2.H301801 as tb2_H301801"
        sql &= ",tb2.H301802 as tb2_H301802"
        sql &= ",tb2.H301803 as tb2_H301803"
        sql &= ",tb2.H301804 as tb2_H301804"
        sql &= ",tb2.H301805 as tb2_H301805"
        sql &= ",tb2.H301806 as tb2_H301806"
        sql &= ",tb2.H301807 as tb2_H301807"
        sql &= ",tb2.H301808 as tb2_H301808"
        sql &= ",tb2.H301809 as tb2_H301809"

        sql &= ",tb2.H301001 as tb2_H301001"
        sql &= ",tb2.H301002 as tb2_H301002"
        sql &= ",tb2.H301003 as tb2_H301003"
        sql &= ",tb2.H301004 as tb2_H301004"
        sql &= ",tb2.H301005 as tb2_H301005"
        sql &= ",tb2.H301006 as tb2_H301006"
        sql &= ",tb2.H301007 as tb2_H301007"
        sql &= ",tb2.H301008 as tb2_H301008"
        sql &= ",tb2.H301009 as tb2_H301009"

        sql &= ",tb2.H301901 as tb2_H301901"
        sql &= ",tb2.H301902 as tb2_H301902"
        sql &= ",tb2.H301903 as tb2_H301903"
        sql &= ",tb2.H301904 as tb2_H301904"
        sql &= ",tb2.H301905 as tb2_H301905"
        sql &= ",tb2.H301906 as tb2_H301906"
        sql &= ",tb2.H301907 as tb2_H301907"
        sql &= ",tb2.H301908 as tb2_H301908"
        sql &= ",tb2.H301909 as tb2_H301909"

        sql &= ",tb2.H401101 as tb2_H401101"
        sql &= ",tb2.H401102 as tb2_H401102"
        sql &= ",tb2.H401103 as tb2_H401103"
        sql &= ",tb2.H401104 as tb2_H401104"
        sql &= ",tb2.H401105 as tb2_H401105"
        sql &= ",tb2.H401106 as tb2_H401106"
        sql &= ",tb2.H401107 as tb2_H401107"
        sql &= ",tb2.H401108 as tb2_H401108"
        sql &= ",tb2.H401109 as tb2_H401109"
        sql &= ",tb2.H401201 as tb2_H401201"
        sql &= ",tb2.H401202 as tb2_H401202"
        sql &= ",tb2.H401203 as tb2_H401203"
        sql &= ",tb2.H401204 as tb2_H401204"
        sql &= ",tb2.H401205 as tb2_H401205"
        sql &= ",tb2.H401206 as tb2_H401206"
        sql &= ",tb2.H401207 as tb2_H401207"
        sql &= ",tb2.H401208 as tb2_H401208"
        sql &= ",tb2.H401209 as tb2_H401209"
        sql &= ",tb2.H401301 as tb2_H401301"
        sql &= ",tb2.H401302 as tb2_H401302"
        sql &= ",tb2.H401303 as tb2_H401303"
        sql &= ",tb2.H401304 as tb2_H401304"
        sql &= ",tb2.H401305 as tb2_H401305"
        sql &= ",tb2.H401306 as tb2_H401306"
        sql &= ",tb2.H401307 as tb2_H401307"
        sql &= ",tb2.H401308 as tb2_H401308"
        sql &= ",tb2.H401309 as tb2_H401309"
        sql &= ",tb2.H401401 as tb2_H401401"
        sql &= ",tb2.H401402 as tb2_H401402"
        sql &= ",tb2.H401403 as tb2_H401403"
        sql &= ",tb2.H401404 as tb2_H401404"
        sql &= ",tb2.H401405 as tb2_H401405"
        sql &= ",tb2.H401406 as tb2_H401406"
        sql &= ",tb2.H401407 as tb2_H401407"
        sql &= ",tb2.H401408 as tb2_H401408"
        sql &= ",tb2.H401409 as tb2_H401409"
        sql &= ",tb2.H401501 as tb2_H401501"
        sql &= ",tb2.H401502 as tb2_H401502"
        sql &= ",tb2.H401503 as tb2_H401503"
        sql &= ",tb2.H401504 as tb2_H401504"
        sql &= ",tb2.H401505 as tb2_H401505"
        sql &= ",tb2.H401506 as tb2_H401506"
        sql &= ",tb2.H401507 as tb2_H401507"
        sql &= ",tb2.H401508 as tb2_H401508"
        sql &= ",tb2.H401509 as tb2_H401509"

        sql &= ",tb2.H401701 as tb2_H401701"
        sql &= ",tb2.H401702 as tb2_H401702"
        sql &= ",tb2.H401703 as tb2_H401703"
        sql &= ",tb2.H401704 as tb2_H401704"
        sql &= ",tb2.H401705 as tb2_H401705"
        sql &= ",tb2.H401706 as tb2_H401706"
        sql &= ",tb2.H401707 as tb2_H401707"
        sql &= ",tb2.H401708 as tb2_H401708"
        sql &= ",tb2.H401709 as tb2_H401709"
        sql &= ",tb2.H401801 as tb2_H401801"
        sql &= ",tb2.H401802 as tb2_H401802"
        sql &= ",tb2.H401803 as tb2_H401803"
        sql &= ",tb2.H401804 as tb2_H401804"
        sql &= ",tb2.H401805 as tb2_H401805"
        sql &= ",tb2.H401806 as tb2_H401806"
        sql &= ",tb2.H401807 as tb2_H401807"
        sql &= ",tb2.H401808 as tb2_H401808"
        sql &= ",tb2.H401809 as tb2_H401809"

        sql &= ",tb2.H401001 as tb2_H401001"
        sql &= ",tb2.H401002 as tb2_H401002"
        sql &= ",tb2.H401003 as tb2_H401003"
        sql &= ",tb2.H401004 as tb2_H401004"
        sql &= ",tb2.H401005 as tb2_H401005"
        sql &= ",tb2.H401006 as tb2_H401006"
        sql &= ",tb2.H401007 as tb2_H401007"
        sql &= ",tb2.H401008 as tb2_H401008"
        sql &= ",tb2.H401009 as tb2_H401009"

        sql &= ",tb2.H401901 as tb2_H401901"
        sql &= ",tb2.H401902 as tb2_H401902"
        sql &= ",tb2.H401903 as tb2_H401903"
        sql &= ",tb2.H401904 as tb2_H401904"
        sql &= ",tb2.H401905 as tb2_H401905"
        sql &= ",tb2.H401906 as tb2_H401906"
        sql &= ",tb2.H401907 as tb2_H401907"
        sql &= ",tb2.H401908 as tb2_H401908"
        sql &= ",tb2.H401909 as tb2_H401909"

        ' Each scalar subquery fetches one column from HENY101F22 for the same NENDO, TCD and HCD
        ' as the current row. It yields NULL when no such row exists, and the query fails if more
        ' than one row matches.
        sql &= ",(select H1141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        sql &= ",(select H1142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        sql &= ",(select H1143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        sql &= ",(select H1144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        sql &= ",(select H1145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        sql &= ",(select H1146 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        sql &= ",(select H1148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        sql &= ",(select H1149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"

        sql &= ",(select H2141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        sql &= ",(select H2142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        sql &= ",(select H2143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        sql &= ",(select H2144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        sql &= ",(select H2145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        sql &= ",(select H2146 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        sql &= ",(select H2148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        sql &= ",(select H2149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"

        sql &= ",(select H3141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        sql &= ",(select H3142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        sql &= ",(select H3143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        sql &= ",(select H3144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        sql &= ",(select H3145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        ' The H3 and H4 subquery sets list items 41 to 45, 48 and 49. The H1 and H2 sets also
        ' include 46.
        sql &= ",(select H3148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        sql &= ",(select H3149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"

        sql &= ",(select H4141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        sql &= ",(select H4142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        sql &= ",(select H4143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        sql &= ",(select H4144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        sql &= ",(select H4145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        sql &= ",(select H4148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        sql &= ",(select H4149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"
        sql &= ",(select H0151 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"

        '以下漢字和暦用追加 H30.6.5
        sql &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        '以下保険者マスタ結合追加　H25.08.12
        sql &= ", hm1.TNM as hm1_TNM"
        ' hm1 and tm1 come from left joins, so these names are NULL when no master row matches the
        ' row's TCD/HCD or TCD.
        sql &= ", hm1.HNM as hm1_HNM"
        sql &= ", tm1.TNM as tm1_TNM"
        ' Prefers oldhcd when it is positive, otherwise hcd, padded to three digits. For example,
        ' oldhcd 0 with hcd 7 gives "007", while oldhcd 45 gives "045". With no matching master
        ' row both are NULL, and the result is NULL.
        sql &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        '以下状況関連項目追加　H25.4.1
        sql &= ", jm1.印刷F as jm1_印刷F"
        sql &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is formatted on the database side as 24-hour HH:MI:SS, so the report
        ' receives it as text.
        sql &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        '以下元号マスタから元号追加　H26.1.27
        sql &= ", gm1.GENGO as gm1_GENGO"
        sql &= ", gm1.SDATE as gm1_SDATE"
        sql &= ", gm2.GENGO as gm2_GENGO"
        sql &= ", gm2.SDATE as gm2_SDATE"
        sql &= ", gm3.GENGO as gm3_GENGO"
        sql &= ", gm3.SDATE as gm3_SDATE"

        Dim pstuki As Date
        ' VB evaluates And before Or, so the condition is true for insurer numbers 1 to 299, 0 or
        ' 999. For example, with gﾈﾝｹﾞﾂ 2019/06/01, insurer 150 gives 2019/03/01 and insurer 300
        ' gives 2019/04/01. IIf evaluates both DateAdd calls and returns Object, which is
        ' converted to Date on assignment.
        pstuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Embedded as a string literal through VB's Date-to-String conversion, so its text follows
        ' the current culture's short date format. gm3 below uses the explicit yyyyMMdd form of
        ' the same date.
        sql &= ",'" & pstuki & "' as stuki"

        sql &= " from HENYFINP1 as tb1"
        ' The inner join keeps only keys present in both HENYFINP1 and HENYFINP2. A year,
        ' prefecture and insurer missing from either table produces no report row.
        sql &= " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        sql &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV='H' sits in the ON clause rather than in WHERE, so rows without a matching status
        ' record are kept, with NULL jm1 columns.
        sql &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The string literal is converted to a Date for this comparison. For that one year, gm1 is
        ' matched against the date five months later, 20190601, instead of 20190101.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sql &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sql &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' SDATE and EDATE are compared as yyyyMMdd text. This ordering is correct only if the
        ' stored values use the same eight-digit form.
        sql &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sql &= " left join GENGO as gm3 on gm3.SDATE <= '" & pstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & pstuki.ToString("yyyyMMdd") & "'"

        ' The year value is concatenated through culture-dependent Date-to-String conversion,
        ' while the prefecture number is inserted unquoted as a plain integer.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows are sorted by tb1.hcd, not by the hm1_hcd display value. Insurers with a positive
        ' oldhcd keep their position by hcd.
        sql &= " ORDER BY tb1.hcd "

        sql &= ";"

        Return sql
    End Function

    ''' <summary>
    ''' Writes an inline script straight into the response that shows the two texts in one alert,
    ''' separated by a line break. JavaScriptStringEncode escapes quotes and control characters so
    ''' each text stays inside the single-quoted literal. The "\n" is sent as a two-character escape
    ''' that the browser turns into the newline.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim msg As String

        msg = "<script language=javascript>"
        msg &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        msg &= "</script>"

        Response.Write(msg)

    End Sub


End Class
