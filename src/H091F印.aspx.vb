' Renders the H091F印.rdlc local report as a PDF and sends it as the whole HTTP response, for the
' year and TCD held in the session's Param_Struct. Page_Load copies that parameter block into page
' fields, asks Sql_Select_Set for one SELECT statement built from those fields, runs it through
' OdbcDbIf, binds the first result table to the report as DataSet1, and writes the rendered bytes.
' Sql_Select_Set reads the page fields, not the session, so it works only after Page_Load has
' filled them. Any failure other than the abort raised by Response.End is reported through JMsgBox
' as a browser alert instead of a PDF.
Imports Microsoft.Reporting.WebForms
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Web

Public Class H091F印
    Inherits System.Web.UI.Page

    '*****************************************************************************
    ' 機能　 ： フォームロード時
    '
    ' 返り値 ： なし
    '
    ' 機能説明： 認証キーチェック
    '
    ' 備考　 ：
    '*****************************************************************************
    Dim guserid As String
    '保険者マスター用
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' gﾈﾝﾄﾞ sets the NENDO filter, the four Wareki label columns and the gm1 era lookup in the
    ''' query; gﾈﾝｹﾞﾂ sets the gm2 era lookup and is the base date for the stuki column.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date, gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String
    ''' <summary>
    ''' Declared with upper bound 8, so the array holds nine elements, indexes 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String '2次元にすれば複数同時更新チェックが可能・0:更新時刻 1:更新者ID

    ''' <summary>
    ''' Shared helper instance; in this page it is used only by Sql_Select_Set, to turn dates into
    ''' the Wareki strings embedded in the query.
    ''' </summary>
    Dim cm As New ClsCommon

    ''' <summary>
    ''' Starts as a fresh Param_Struct and is replaced in Page_Load by the one stored in
    ''' Session("Param"), which is where every g-prefixed field below gets its value.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs on every request: checks the session, copies the parameters, builds and runs the query,
    ''' then renders and streams the PDF. The response either ends with the PDF bytes or carries
    ''' only the alert script written by JMsgBox.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The one-argument Response.Redirect ends the response, so the field copies below are
        ' reached only when the session still holds a parameter block.
        If Session("Param") Is Nothing Then
            '認証キーがなければエラーページ(timeout)へ
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' CType needs the session entry to be a ClsCommon.Param_Struct; any other type throws
            ' InvalidCastException here, before the Try block, so JMsgBox does not report it.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        '変数の説明
        '	gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ：都道府県番号
        '	gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ：保険者番号
        guserid = pm.guserid
        ' These fields are read later by Sql_Select_Set, so all of them must be set before sqlstr
        ' is built below.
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
        ' Concatenates fixed-width parts: for gﾈﾝﾄﾞ 2018/04/01, gﾈﾝｹﾞﾂ 2018/10/01, TCD 5, HCD 12
        ' and gdiv 3 the key is "2018" & "201810" & "05" & "012" & "03" = "20182018100501203". The
        ' d2 and d3 formats pad with zeros but never cut, so a value of 1000 or more in
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ gives a longer key.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        Dim apl_path As String
        Dim dba As OdbcDbIf
        Dim dts As DataSet
        Dim rds As ReportDataSource
        Dim sqlstr As String

        '変数設定
        apl_path = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        ' All four objects are created before the Try so the Finally block can call Disconnect and
        ' Dispose on them even when Connect fails.
        dba = New OdbcDbIf
        ' This empty DataSet is a placeholder; it is replaced by the query result, but it keeps
        ' dts from being Nothing in the Finally block if the connection or query throws first.
        dts = New DataSet("DataSet1")
        rds = New ReportDataSource
        ' The SQL is built before the connection is opened, so a failure in the date conversions
        ' inside Sql_Select_Set happens outside the Try and is not shown by JMsgBox.
        sqlstr = Sql_Select_Set()

        Try
            ' Connection, query, report set-up and rendering all sit in one Try so that any of
            ' their failures ends in the same alert and the same cleanup.
            dba.Connect("kokuho")
            ' Only Tables(0) of the returned DataSet is used below; the report gets one row per
            ' HCD in that table.
            dts = dba.ExecuteSql3(sqlstr, -1)
            ' Reset clears any report definition and data sources already on the viewer, so the
            ' path and the single data source below are the only ones the local report sees.
            ReportViewer1.Reset()
            ' apl_path ends with a separator because of the "/" appended before MapPath, so the
            ' file name can be appended directly; the rdlc must sit in the application root.
            ReportViewer1.LocalReport.ReportPath = apl_path & "H091F印.rdlc"
            ' LocalReport matches a ReportDataSource to a report dataset by name, so this name
            ' must equal the dataset name inside H091F印.rdlc, and the column aliases from
            ' Sql_Select_Set must match that dataset's field names.
            rds.Name = "DataSet1"
            rds.Value = dts.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)
            '▲▲▲ 2016/09/07 障害-61対応

            Dim renderedBytes As Byte()
            ' Renders the whole report to PDF in memory with no device settings; an empty result
            ' table still yields a PDF, with whatever the report shows for no rows.
            renderedBytes = ReportViewer1.LocalReport.Render("PDF", Nothing)

            ' The content type is set after rendering succeeds, so a rendering failure leaves the
            ' response without a PDF type for the alert script written by JMsgBox.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(renderedBytes)

            ' Response.End stops the request by raising ThreadAbortException, which is why that
            ' exception has its own empty Catch ahead of the general one.
            Response.End()
        Catch thre As System.Threading.ThreadAbortException
        Catch oExcept As Exception
            ' The catch for ThreadAbortException must stay before this one; otherwise the normal
            ' end of a successful PDF would be reported as an error and the alert script would be
            ' written after the PDF bytes.
            JMsgBox("Page_Load", oExcept.Message)
        Finally
            ' Finally runs on every path, including the abort from Response.End, so the ODBC
            ' connection is always closed and the DataSet released.
            dba.Disconnect()
            dts.Dispose()
            ' Only drops the local reference; the data source object was already added to the
            ' viewer's DataSources.
            rds = Nothing
        End Try

    End Sub

    '対象データ抽出SELECT文生成
    Private Function Sql_Select_Set() As String
        ' Builds one SELECT statement as text, giving one row per HCD of HENYFINP1 for NENDO =
        ' gﾈﾝﾄﾞ and TCD = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, joined to HENYFINP2 and to master, status and GENGO
        ' rows. All values come from the page fields set by Page_Load and are written into the
        ' text as literals; no command parameters are used.
        Dim iStr As String = ""

        iStr = "select "
        ' Every tb1 column is given an alias with the prefix tb1_, and every tb2 column the prefix
        ' tb2_, so the result keeps one distinct name per field for the report dataset.
        iStr = iStr & " tb1.TCD as tb1_TCD"
        iStr = iStr & ",tb1.HCD as tb1_HCD"
        iStr = iStr & ",tb1.NENDO as tb1_NENDO"
        ' The tb1 columns run in blocks of nine: H1011xx through H1018xx, then H1161xx, H1010xx
        ' and H1019xx, with the same pattern repeated for the H2 series.
        iStr = iStr & ",tb1.H101101 as tb1_H101101"
        iStr = iStr & ",tb1.H101102 as tb1_H101102"
        iStr = iStr & ",tb1.H101103 as tb1_H101103"
        iStr = iStr & ",tb1.H101104 as tb1_H101104"
        iStr = iStr & ",tb1.H101105 as tb1_H101105"
        iStr = iStr & ",tb1.H101106 as tb1_H101106"
        iStr = iStr & ",tb1.H101107 as tb1_H101107"
        iStr = iStr & ",tb1.H101108 as tb1_H101108"
        iStr = iStr & ",tb1.H101109 as tb1_H101109"
        iStr = iStr & ",tb1.H101201 as tb1_H101201"
        iStr = iStr & ",tb1.H101202 as tb1_H101202"
        iStr = iStr & ",tb1.H101203 as tb1_H101203"
        iStr = iStr & ",tb1.H101204 as tb1_H101204"
        iStr = iStr & ",tb1.H101205 as tb1_H101205"
        iStr = iStr & ",tb1.H101206 as tb1_H101206"
        iStr = iStr & ",tb1.H101207 as tb1_H101207"
        iStr = iStr & ",tb1.H101208 as tb1_H101208"
        iStr = iStr & ",tb1.H101209 as tb1_H101209"
        iStr = iStr & ",tb1.H101301 as tb1_H101301"
        iStr = iStr & ",tb1.H101302 as tb1_H101302"
        iStr = iStr & ",tb1.H101303 as tb1_H101303"
        iStr = iStr & ",tb1.H101304 as tb1_H101304"
        iStr = iStr & ",tb1.H101305 as tb1_H101305"
        iStr = iStr & ",tb1.H101306 as tb1_H101306"
        iStr = iStr & ",tb1.H101307 as tb1_H101307"
        iStr = iStr & ",tb1.H101308 as tb1_H101308"
        iStr = iStr & ",tb1.H101309 as tb1_H101309"
        iStr = iStr & ",tb1.H101401 as tb1_H101401"
        iStr = iStr & ",tb1.H101402 as tb1_H101402"
        iStr = iStr & ",tb1.H101403 as tb1_H101403"
        iStr = iStr & ",tb1.H101404 as tb1_H101404"
        iStr = iStr & ",tb1.H101405 as tb1_H101405"
        iStr = iStr & ",tb1.H101406 as tb1_H101406"
        iStr = iStr & ",tb1.H101407 as tb1_H101407"
        iStr = iStr & ",tb1.H101408 as tb1_H101408"
        iStr = iStr & ",tb1.H101409 as tb1_H101409"
        iStr = iStr & ",tb1.H101501 as tb1_H101501"
        iStr = iStr & ",tb1.H101502 as tb1_H101502"
        iStr = iStr & ",tb1.H101503 as tb1_H101503"
        iStr = iStr & ",tb1.H101504 as tb1_H101504"
        iStr = iStr & ",tb1.H101505 as tb1_H101505"
        iStr = iStr & ",tb1.H101506 as tb1_H101506"
        iStr = iStr & ",tb1.H101507 as tb1_H101507"
        iStr = iStr & ",tb1.H101508 as tb1_H101508"
        iStr = iStr & ",tb1.H101509 as tb1_H101509"
        iStr = iStr & ",tb1.H101601 as tb1_H101601"
        iStr = iStr & ",tb1.H101602 as tb1_H101602"
        iStr = iStr & ",tb1.H101603 as tb1_H101603"
        iStr = iStr & ",tb1.H101604 as tb1_H101604"
        iStr = iStr & ",tb1.H101605 as tb1_H101605"
        iStr = iStr & ",tb1.H101606 as tb1_H101606"
        iStr = iStr & ",tb1.H101607 as tb1_H101607"
        iStr = iStr & ",tb1.H101608 as tb1_H101608"
        iStr = iStr & ",tb1.H101609 as tb1_H101609"
        iStr = iStr & ",tb1.H101701 as tb1_H101701"
        iStr = iStr & ",tb1.H101702 as tb1_H101702"
        iStr = iStr & ",tb1.H101703 as tb1_H101703"
        iStr = iStr & ",tb1.H101704 as tb1_H101704"
        iStr = iStr & ",tb1.H101705 as tb1_H101705"
        iStr = iStr & ",tb1.H101706 as tb1_H101706"
        iStr = iStr & ",tb1.H101707 as tb1_H101707"
        iStr = iStr & ",tb1.H101708 as tb1_H101708"
        iStr = iStr & ",tb1.H101709 as tb1_H101709"
        iStr = iStr & ",tb1.H101801 as tb1_H101801"
        iStr = iStr & ",tb1.H101802 as tb1_H101802"
        iStr = iStr & ",tb1.H101803 as tb1_H101803"
        iStr = iStr & ",tb1.H101804 as tb1_H101804"
        iStr = iStr & ",tb1.H101805 as tb1_H101805"
        iStr = iStr & ",tb1.H101806 as tb1_H101806"
        iStr = iStr & ",tb1.H101807 as tb1_H101807"
        iStr = iStr & ",tb1.H101808 as tb1_H101808"
        iStr = iStr & ",tb1.H101809 as tb1_H101809"
        iStr = iStr & ",tb1.H116101 as tb1_H116101"
        iStr = iStr & ",tb1.H116102 as tb1_H116102"
        iStr = iStr & ",tb1.H116103 as tb1_H116103"
        iStr = iStr & ",tb1.H116104 as tb1_H116104"
        iStr = iStr & ",tb1.H116105 as tb1_H116105"
        iStr = iStr & ",tb1.H116106 as tb1_H116106"
        iStr = iStr & ",tb1.H116107 as tb1_H116107"
        iStr = iStr & ",tb1.H116108 as tb1_H116108"
        iStr = iStr & ",tb1.H116109 as tb1_H116109"
        iStr = iStr & ",tb1.H101001 as tb1_H101001"
        iStr = iStr & ",tb1.H101002 as tb1_H101002"
        iStr = iStr & ",tb1.H101003 as tb1_H101003"
        iStr = iStr & ",tb1.H101004 as tb1_H101004"
        iStr = iStr & ",tb1.H101005 as tb1_H101005"
        iStr = iStr & ",tb1.H101006 as tb1_H101006"
        iStr = iStr & ",tb1.H101007 as tb1_H101007"
        iStr = iStr & ",tb1.H101008 as tb1_H101008"
        iStr = iStr & ",tb1.H101009 as tb1_H101009"
        iStr = iStr & ",tb1.H101901 as tb1_H101901"
        iStr = iStr & ",tb1.H101902 as tb1_H101902"
        iStr = iStr & ",tb1.H101903 as tb1_H101903"
        iStr = iStr & ",tb1.H101904 as tb1_H101904"
        iStr = iStr & ",tb1.H101905 as tb1_H101905"
        iStr = iStr & ",tb1.H101906 as tb1_H101906"
        iStr = iStr & ",tb1.H101907 as tb1_H101907"
        iStr = iStr & ",tb1.H101908 as tb1_H101908"
        iStr = iStr & ",tb1.H101909 as tb1_H101909"
        iStr = iStr & ",tb1.H201101 as tb1_H201101"
        iStr = iStr & ",tb1.H201102 as tb1_H201102"
        iStr = iStr & ",tb1.H201103 as tb1_H201103"
        iStr = iStr & ",tb1.H201104 as tb1_H201104"
        iStr = iStr & ",tb1.H201105 as tb1_H201105"
        iStr = iStr & ",tb1.H201106 as tb1_H201106"
        iStr = iStr & ",tb1.H201107 as tb1_H201107"
        iStr = iStr & ",tb1.H201108 as tb1_H201108"
        iStr = iStr & ",tb1.H201109 as tb1_H201109"
        iStr = iStr & ",tb1.H201201 as tb1_H201201"
        iStr = iStr & ",tb1.H201202 as tb1_H201202"
        iStr = iStr & ",tb1.H201203 as tb1_H201203"
        iStr = iStr & ",tb1.H201204 as tb1_H201204"
        iStr = iStr & ",tb1.H201205 as tb1_H201205"
        iStr = iStr & ",tb1.H201206 as tb1_H201206"
        iStr = iStr & ",tb1.H201207 as tb1_H201207"
        iStr = iStr & ",tb1.H201208 as tb1_H201208"
        iStr = iStr & ",tb1.H201209 as tb1_H201209"
        iStr = iStr & ",tb1.H201301 as tb1_H201301"
        iStr = iStr & ",tb1.H201302 as tb1_H201302"
        iStr = iStr & ",tb1.H201303 as tb1_H201303"
        iStr = iStr & ",tb1.H201304 as tb1_H201304"
        iStr = iStr & ",tb1.H201305 as tb1_H201305"
        iStr = iStr & ",tb1.H201306 as tb1_H201306"
        iStr = iStr & ",tb1.H201307 as tb1_H201307"
        iStr = iStr & ",tb1.H201308 as tb1_H201308"
        iStr = iStr & ",tb1.H201309 as tb1_H201309"
        iStr = iStr & ",tb1.H201401 as tb1_H201401"
        iStr = iStr & ",tb1.H201402 as tb1_H201402"
        iStr = iStr & ",tb1.H201403 as tb1_H201403"
        iStr = iStr & ",tb1.H201404 as tb1_H201404"
        iStr = iStr & ",tb1.H201405 as tb1_H201405"
        iStr = iStr & ",tb1.H201406 as tb1_H201406"
        iStr = iStr & ",tb1.H201407 as tb1_H201407"
        iStr = iStr & ",tb1.H201408 as tb1_H201408"
        iStr = iStr & ",tb1.H201409 as tb1_H201409"
        iStr = iStr & ",tb1.H201501 as tb1_H201501"
        iStr = iStr & ",tb1.H201502 as tb1_H201502"
        iStr = iStr & ",tb1.H201503 as tb1_H201503"
        iStr = iStr & ",tb1.H201504 as tb1_H201504"
        iStr = iStr & ",tb1.H201505 as tb1_H201505"
        iStr = iStr & ",tb1.H201506 as tb1_H201506"
        iStr = iStr & ",tb1.H201507 as tb1_H201507"
        iStr = iStr & ",tb1.H201508 as tb1_H201508"
        iStr = iStr & ",tb1.H201509 as tb1_H201509"
        iStr = iStr & ",tb1.H201601 as tb1_H201601"
        iStr = iStr & ",tb1.H201602 as tb1_H201602"
        iStr = iStr & ",tb1.H201603 as tb1_H201603"
        iStr = iStr & ",tb1.H201604 as tb1_H201604"
        iStr = iStr & ",tb1.H201605 as tb1_H201605"
        iStr = iStr & ",tb1.H201606 as tb1_H201606"
        iStr = iStr & ",tb1.H201607 as tb1_H201607"
        iStr = iStr & ",tb1.H201608 as tb1_H201608"
        iStr = iStr & ",tb1.H201609 as tb1_H201609"
        iStr = iStr & ",tb1.H201701 as tb1_H201701"
        iStr = iStr & ",tb1.H201702 as tb1_H201702"
        iStr = iStr & ",tb1.H201703 as tb1_H201703"
        iStr = iStr & ",tb1.H201704 as tb1_H201704"
        iStr = iStr & ",tb1.H201705 as tb1_H201705"
        iStr = iStr & ",tb1.H201706 as tb1_H201706"
        iStr = iStr & ",tb1.H201707 as tb1_H201707"
        iStr = iStr & ",tb1.H201708 as tb1_H201708"
        iStr = iStr & ",tb1.H201709 as tb1_H201709"
        iStr = iStr & ",tb1.H201801 as tb1_H201801"
        iStr = iStr & ",tb1.H201802 as tb1_H201802"
        iStr = iStr & ",tb1.H201803 as tb1_H201803"
        iStr = iStr & ",tb1.H201804 as tb1_H201804"
        iStr = iStr & ",tb1.H201805 as tb1_H201805"
        iStr = iStr & ",tb1.H201806 as tb1_H201806"
        iStr = iStr & ",tb1.H201807 as tb1_H201807"
        iStr = iStr & ",tb1.H201808 as tb1_H201808"
        iStr = iStr & ",tb1.H201809 as tb1_H201809"
        iStr = iStr & ",tb1.H216101 as tb1_H216101"
        iStr = iStr & ",tb1.H216102 as tb1_H216102"
        iStr = iStr & ",tb1.H216103 as tb1_H216103"
        iStr = iStr & ",tb1.H216104 as tb1_H216104"
        iStr = iStr & ",tb1.H216105 as tb1_H216105"
        iStr = iStr & ",tb1.H216106 as tb1_H216106"
        iStr = iStr & ",tb1.H216107 as tb1_H216107"
        iStr = iStr & ",tb1.H216108 as tb1_H216108"
        iStr = iStr & ",tb1.H216109 as tb1_H216109"
        iStr = iStr & ",tb1.H201001 as tb1_H201001"
        iStr = iStr & ",tb1.H201002 as tb1_H201002"
        iStr = iStr & ",tb1.H201003 as tb1_H201003"
        iStr = iStr & ",tb1.H201004 as tb1_H201004"
        iStr = iStr & ",tb1.H201005 as tb1_H201005"
        iStr = iStr & ",tb1.H201006 as tb1_H201006"
        iStr = iStr & ",tb1.H201007 as tb1_H201007"
        iStr = iStr & ",tb1.H201008 as tb1_H201008"
        iStr = iStr & ",tb1.H201009 as tb1_H201009"
        iStr = iStr & ",tb1.H201901 as tb1_H201901"
        iStr = iStr & ",tb1.H201902 as tb1_H201902"
        iStr = iStr & ",tb1.H201903 as tb1_H201903"
        iStr = iStr & ",tb1.H201904 as tb1_H201904"
        iStr = iStr & ",tb1.H201905 as tb1_H201905"
        iStr = iStr & ",tb1.H201906 as tb1_H201906"
        iStr = iStr & ",tb1.H201907 as tb1_H201907"
        iStr = iStr & ",tb1.H201908 as tb1_H201908"
        iStr = iStr & ",tb1.H201909 as tb1_H201909"

        ' tb2 comes from the inner join below, so an HCD present in HENYFINP1 but missing in
        ' HENYFINP2 for the same NENDO and TCD is dropped from the result.
        iStr = iStr & ",tb2.H301101 as tb2_H301101"
        ' The tb2 blocks run H3011xx to H3015xx, then H3017xx, H3018xx, H3010xx and H3019xx, and
        ' the H4 series follows the same pattern.
        iStr = iStr & ",tb2.H301102 as tb2_H301102"
        iStr = iStr & ",tb2.H301103 as tb2_H301103"
        iStr = iStr & ",tb2.H301104 as tb2_H301104"
        iStr = iStr & ",tb2.H301105 as tb2_H301105"
        iStr = iStr & ",tb2.H301106 as tb2_H301106"
        iStr = iStr & ",tb2.H301107 as tb2_H301107"
        iStr = iStr & ",tb2.H301108 as tb2_H301108"
        iStr = iStr & ",tb2.H301109 as tb2_H301109"
        iStr = iStr & ",tb2.H301201 as tb2_H301201"
        iStr = iStr & ",tb2.H301202 as tb2_H301202"
        iStr = iStr & ",tb2.H301203 as tb2_H301203"
        iStr = iStr & ",tb2.H301204 as tb2_H301204"
        iStr = iStr & ",tb2.H301205 as tb2_H301205"
        iStr = iStr & ",tb2.H301206 as tb2_H301206"
        iStr = iStr & ",tb2.H301207 as tb2_H301207"
        iStr = iStr & ",tb2.H301208 as tb2_H301208"
        iStr = iStr & ",tb2.H301209 as tb2_H301209"
        iStr = iStr & ",tb2.H301301 as tb2_H301301"
        iStr = iStr & ",tb2.H301302 as tb2_H301302"
        iStr = iStr & ",tb2.H301303 as tb2_H301303"
        iStr = iStr & ",tb2.H301304 as tb2_H301304"
        iStr = iStr & ",tb2.H301305 as tb2_H301305"
        iStr = iStr & ",tb2.H301306 as tb2_H301306"
        iStr = iStr & ",tb2.H301307 as tb2_H301307"
        iStr = iStr & ",tb2.H301308 as tb2_H301308"
        iStr = iStr & ",tb2.H301309 as tb2_H301309"
        iStr = iStr & ",tb2.H301401 as tb2_H301401"
        iStr = iStr & ",tb2.H301402 as tb2_H301402"
        iStr = iStr & ",tb2.H301403 as tb2_H301403"
        iStr = iStr & ",tb2.H301404 as tb2_H301404"
        iStr = iStr & ",tb2.H301405 as tb2_H301405"
        iStr = iStr & ",tb2.H301406 as tb2_H301406"
        iStr = iStr & ",tb2.H301407 as tb2_H301407"
        iStr = iStr & ",tb2.H301408 as tb2_H301408"
        iStr = iStr & ",tb2.H301409 as tb2_H301409"
        iStr = iStr & ",tb2.H301501 as tb2_H301501"
        iStr = iStr & ",tb2.H301502 as tb2_H301502"
        iStr = iStr & ",tb2.H301503 as tb2_H301503"
        iStr = iStr & ",tb2.H301504 as tb2_H301504"
        iStr = iStr & ",tb2.H301505 as tb2_H301505"
        iStr = iStr & ",tb2.H301506 as tb2_H301506"
        iStr = iStr & ",tb2.H301507 as tb2_H301507"
        iStr = iStr & ",tb2.H301508 as tb2_H301508"
        iStr = iStr & ",tb2.H301509 as tb2_H301509"
        iStr = iStr & ",tb2.H301701 as tb2_H301701"
        iStr = iStr & ",tb2.H301702 as tb2_H301702"
        iStr = iStr & ",tb2.H301703 as tb2_H301703"
        iStr = iStr & ",tb2.H301704 as tb2_H301704"
        iStr = iStr & ",tb2.H301705 as tb2_H301705"
        iStr = iStr & ",tb2.H301706 as tb2_H301706"
        iStr = iStr & ",tb2.H301707 as tb2_H301707"
        iStr = iStr & ",tb2.H301708 as tb2_H301708"
        iStr = iStr & ",tb2.H301709 as tb2_H301709"
        iStr = iStr & ",tb2.H301801 as tb2_H301801"
        iStr = iStr & ",tb2.H301802 as tb2_H301802"
        iStr = iStr & ",tb2.H301803 as tb2_H301803"
        iStr = iStr & ",tb2.H301804 as tb2_H301804"
        iStr = iStr & ",tb2.H301805 as tb2_H301805"
        iStr = iStr & ",tb2.H301806 as tb2_H301806"
        iStr = iStr & ",tb2.H301807 as tb2_H301807"
        iStr = iStr & ",tb2.H301808 as tb2_H301808"
        iStr = iStr & ",tb2.H301809 as tb2_H301809"
        iStr = iStr & ",tb2.H301001 as tb2_H301001"
        iStr = iStr & ",tb2.H301002 as tb2_H301002"
        iStr = iStr & ",tb2.H301003 as tb2_H301003"
        iStr = iStr & ",tb2.H301004 as tb2_H301004"
        iStr = iStr & ",tb2.H301005 as tb2_H301005"
        iStr = iStr & ",tb2.H301006 as tb2_H301006"
        iStr = iStr & ",tb2.H301007 as tb2_H301007"
        iStr = iStr & ",tb2.H301008 as tb2_H301008"
        iStr = iStr & ",tb2.H301009 as tb2_H301009"
        iStr = iStr & ",tb2.H301901 as tb2_H301901"
        iStr = iStr & ",tb2.H301902 as tb2_H301902"
        iStr = iStr & ",tb2.H301903 as tb2_H301903"
        iStr = iStr & ",tb2.H301904 as tb2_H301904"
        iStr = iStr & ",tb2.H301905 as tb2_H301905"
        iStr = iStr & ",tb2.H301906 as tb2_H301906"
        iStr = iStr & ",tb2.H301907 as tb2_H301907"
        iStr = iStr & ",tb2.H301908 as tb2_H301908"
        iStr = iStr & ",tb2.H301909 as tb2_H301909"
        iStr = iStr & ",tb2.H401101 as tb2_H401101"
        iStr = iStr & ",tb2.H401102 as tb2_H401102"
        iStr = iStr & ",tb2.H401103 as tb2_H401103"
        iStr = iStr & ",tb2.H401104 as tb2_H401104"
        iStr = iStr & ",tb2.H401105 as tb2_H401105"
        iStr = iStr & ",tb2.H401106 as tb2_H401106"
        iStr = iStr & ",tb2.H401107 as tb2_H401107"
        iStr = iStr & ",tb2.H401108 as tb2_H401108"
        iStr = iStr & ",tb2.H401109 as tb2_H401109"
        iStr = iStr & ",tb2.H401201 as tb2_H401201"
        iStr = iStr & ",tb2.H401202 as tb2_H401202"
        iStr = iStr & ",tb2.H401203 as tb2_H401203"
        iStr = iStr & ",tb2.H401204 as tb2_H401204"
        iStr = iStr & ",tb2.H401205 as tb2_H401205"
        iStr = iStr & ",tb2.H401206 as tb2_H401206"
        iStr = iStr & ",tb2.H401207 as tb2_H401207"
        iStr = iStr & ",tb2.H401208 as tb2_H401208"
        iStr = iStr & ",tb2.H401209 as tb2_H401209"
        iStr = iStr & ",tb2.H401301 as tb2_H401301"
        iStr = iStr & ",tb2.H401302 as tb2_H401302"
        iStr = iStr & ",tb2.H401303 as tb2_H401303"
        iStr = iStr & ",tb2.H401304 as tb2_H401304"
        iStr = iStr & ",tb2.H401305 as tb2_H401305"
        iStr = iStr & ",tb2.H401306 as tb2_H401306"
        iStr = iStr & ",tb2.H401307 as tb2_H401307"
        iStr = iStr & ",tb2.H401308 as tb2_H401308"
        iStr = iStr & ",tb2.H401309 as tb2_H401309"
        iStr = iStr & ",tb2.H401401 as tb2_H401401"
        iStr = iStr & ",tb2.H401402 as tb2_H401402"
        iStr = iStr & ",tb2.H401403 as tb2_H401403"
        iStr = iStr & ",tb2.H401404 as tb2_H401404"
        iStr = iStr & ",tb2.H401405 as tb2_H401405"
        iStr = iStr & ",tb2.H401406 as tb2_H401406"
        iStr = iStr & ",tb2.H401407 as tb2_H401407"
        iStr = iStr & ",tb2.H401408 as tb2_H401408"
        iStr = iStr & ",tb2.H401409 as tb2_H401409"
        iStr = iStr & ",tb2.H401501 as tb2_H401501"
        iStr = iStr & ",tb2.H401502 as tb2_H401502"
        iStr = iStr & ",tb2.H401503 as tb2_H401503"
        iStr = iStr & ",tb2.H401504 as tb2_H401504"
        iStr = iStr & ",tb2.H401505 as tb2_H401505"
        iStr = iStr & ",tb2.H401506 as tb2_H401506"
        iStr = iStr & ",tb2.H401507 as tb2_H401507"
        iStr = iStr & ",tb2.H401508 as tb2_H401508"
        iStr = iStr & ",tb2.H401509 as tb2_H401509"
        iStr = iStr & ",tb2.H401701 as tb2_H401701"
        iStr = iStr & ",tb2.H401702 as tb2_H401702"
        iStr = iStr & ",tb2.H401703 as tb2_H401703"
        iStr = iStr & ",tb2.H401704 as tb2_H401704"
        iStr = iStr & ",tb2.H401705 as tb2_H401705"
        iStr = iStr & ",tb2.H401706 as tb2_H401706"
        iStr = iStr & ",tb2.H401707 as tb2_H401707"
        iStr = iStr & ",tb2.H401708 as tb2_H401708"
        iStr = iStr & ",tb2.H401709 as tb2_H401709"
        iStr = iStr & ",tb2.H401801 as tb2_H401801"
        iStr = iStr & ",tb2.H401802 as tb2_H401802"
        iStr = iStr & ",tb2.H401803 as tb2_H401803"
        iStr = iStr & ",tb2.H401804 as tb2_H401804"
        iStr = iStr & ",tb2.H401805 as tb2_H401805"
        iStr = iStr & ",tb2.H401806 as tb2_H401806"
        iStr = iStr & ",tb2.H401807 as tb2_H401807"
        iStr = iStr & ",tb2.H401808 as tb2_H401808"
        iStr = iStr & ",tb2.H401809 as tb2_H401809"
        iStr = iStr & ",tb2.H401001 as tb2_H401001"
        iStr = iStr & ",tb2.H401002 as tb2_H401002"
        iStr = iStr & ",tb2.H401003 as tb2_H401003"
        iStr = iStr & ",tb2.H401004 as tb2_H401004"
        iStr = iStr & ",tb2.H401005 as tb2_H401005"
        iStr = iStr & ",tb2.H401006 as tb2_H401006"
        iStr = iStr & ",tb2.H401007 as tb2_H401007"
        iStr = iStr & ",tb2.H401008 as tb2_H401008"
        iStr = iStr & ",tb2.H401009 as tb2_H401009"
        iStr = iStr & ",tb2.H401901 as tb2_H401901"
        iStr = iStr & ",tb2.H401902 as tb2_H401902"
        iStr = iStr & ",tb2.H401903 as tb2_H401903"
        iStr = iStr & ",tb2.H401904 as tb2_H401904"
        iStr = iStr & ",tb2.H401905 as tb2_H401905"
        iStr = iStr & ",tb2.H401906 as tb2_H401906"
        iStr = iStr & ",tb2.H401907 as tb2_H401907"
        iStr = iStr & ",tb2.H401908 as tb2_H401908"
        iStr = iStr & ",tb2.H401909 as tb2_H401909"


        ' Each value from HENY101F12 is a scalar subquery matched on tb1's NENDO, TCD and HCD; it
        ' yields NULL when no row matches, and the database raises an error if more than one row
        ' matches.
        iStr = iStr & ",(select H1141 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        iStr = iStr & ",(select H1142 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        iStr = iStr & ",(select H1143 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        iStr = iStr & ",(select H1291 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1291"
        iStr = iStr & ",(select H1144 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        iStr = iStr & ",(select H1145 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        iStr = iStr & ",(select H1146 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        iStr = iStr & ",(select H1148 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        iStr = iStr & ",(select H1149 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"
        iStr = iStr & ",(select H2141 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        iStr = iStr & ",(select H2142 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        iStr = iStr & ",(select H2143 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        iStr = iStr & ",(select H2291 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2291"
        iStr = iStr & ",(select H2144 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        iStr = iStr & ",(select H2145 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        iStr = iStr & ",(select H2146 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        iStr = iStr & ",(select H2148 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        iStr = iStr & ",(select H2149 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"
        iStr = iStr & ",(select H3141 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        iStr = iStr & ",(select H3142 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        iStr = iStr & ",(select H3143 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        iStr = iStr & ",(select H3144 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        iStr = iStr & ",(select H3145 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        iStr = iStr & ",(select H3148 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        iStr = iStr & ",(select H3149 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"
        iStr = iStr & ",(select H4141 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        iStr = iStr & ",(select H4142 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        iStr = iStr & ",(select H4143 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        iStr = iStr & ",(select H4144 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        iStr = iStr & ",(select H4145 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        iStr = iStr & ",(select H4148 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        iStr = iStr & ",(select H4149 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"
        iStr = iStr & ",(select H0151 from HENY101F12 where " _
            & " NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"

        ' The four Wareki columns hold constant text, the same in every row: GetWareki of gﾈﾝﾄﾞ
        ' two years back, one year back, as is and one year ahead, with spaces removed. For gﾈﾝﾄﾞ
        ' 2018/04/01 the dates passed are 2016/04/01, 2017/04/01, 2018/04/01 and 2019/04/01.
        iStr = iStr & ",'" & cm.GetWareki((DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        iStr = iStr & ",'" & cm.GetWareki((DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        iStr = iStr & ",'" & cm.GetWareki((gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        iStr = iStr & ",'" & cm.GetWareki((DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        '保険者マスタ追加2016/02/08
        iStr = iStr & ", hm1.TNM as hm1_TNM"
        iStr = iStr & ", hm1.HNM as hm1_HNM"
        '都道府県マスタ追加2016/02/16
        iStr = iStr & ", tm1.TNM as tm1_TNM"
        ' Formats the three-digit code from hm1.oldhcd when it is greater than zero, otherwise
        ' from hm1.hcd: oldhcd 7 gives '007', while oldhcd 0 or NULL falls to hcd. The FM prefix
        ' in to_char stops the leading blank that would otherwise be added for the sign.
        iStr = iStr & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"  '2016/12/09 冬期対応
        '状況ファイル追加2016/02/09
        iStr = iStr & ", jm1.印刷F as jm1_印刷F"
        iStr = iStr & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Sends the check time as text such as '14:05:09', so the report receives a fixed 24-hour
        ' form instead of a time value.
        iStr = iStr & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        '元号マスタ追加2016/02/15
        iStr = iStr & ", gm1.GENGO as gm1_GENGO"
        iStr = iStr & ", gm1.SDATE as gm1_SDATE"
        iStr = iStr & ", gm2.GENGO as gm2_GENGO"
        iStr = iStr & ", gm2.SDATE as gm2_SDATE"
        iStr = iStr & ", gm3.GENGO as gm3_GENGO"
        iStr = iStr & ", gm3.SDATE as gm3_SDATE"

        Dim wk As Date
        ' VB And binds tighter than Or, so the test reads (1 to 299) Or 0 Or 999. Those HCD values
        ' step back three months from gﾈﾝｹﾞﾂ, and all others step back two: for gﾈﾝｹﾞﾂ 2019/06/01,
        ' HCD 150 gives 2019/03/01 and HCD 300 gives 2019/04/01. IIf evaluates both DateAdd calls
        ' and returns Object, which is converted to Date on assignment.
        wk = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' wk is written with the default Date-to-String conversion, not the yyyyMMdd form used in
        ' the GENGO joins, so the text of stuki follows the server's date format.
        iStr = iStr & ",'" & wk & "' as stuki"

        iStr = iStr & " from HENYFINP1 as tb1"
        iStr = iStr & " inner join HENYFINP2 as tb2" _
            & " on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        iStr = iStr & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " _
            & " hm1.HCD = tb1.HCD"
        iStr = iStr & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV='H' sits in the ON clause, not in WHERE, so HCD rows that have no status row of that
        ' kind are kept, with NULL status columns.
        iStr = iStr & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' 2019/01/01 計算ミスにより追加
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For gﾈﾝﾄﾞ equal to 2019/01/01 the era is looked up five months later, on 20190601,
            ' instead of on 20190101. The string on the If line is converted to a Date before the
            ' comparison.
            iStr = iStr & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' SDATE and EDATE are compared as eight-digit yyyyMMdd strings, whose text order
            ' matches date order. If two GENGO rows cover the same date, the left join repeats the
            ' HCD row once for each of them.
            iStr = iStr & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 uses the same range test as gm1, applied to gﾈﾝｹﾞﾂ.
        iStr = iStr & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses wk, the same date emitted as stuki, so the era in gm3 always matches that
        ' column.
        iStr = iStr & " left join GENGO as gm3 on gm3.SDATE <= '" & wk.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wk.ToString("yyyyMMdd") & "'"
        ' NENDO is compared with gﾈﾝﾄﾞ as a quoted text of the default Date conversion, so the
        ' match depends on the database accepting that text for the NENDO column's type.
        iStr = iStr & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        ' TCD is written unquoted as a plain integer, for example 5 rather than '05'.
        iStr = iStr & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows are sorted by tb1.hcd, which sets the order of HCD rows in the PDF unless the
        ' report re-sorts them.
        iStr = iStr & " ORDER BY tb1.hcd "
        iStr = iStr & ";"
        Return iStr
    End Function
    '****************************************************************************
    ' 機能　 ： 警告メッセージ表示
    '
    '
    ' 返り値 ： なし
    '
    ' 機能説明： 警告メッセージを表示する
    '
    ' 備考　 ：
    '*****************************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Writes an inline script that shows pMsg1 and pMsg2 on two lines of a browser alert; it
        ' is appended to whatever output the response already holds.
        Dim WK_StrMsg As String = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and line breaks in each message so
        ' they cannot end the single-quoted literal. The "\n" is a literal backslash and n in VB,
        ' which JavaScript reads as a line break inside the string.
        WK_StrMsg = WK_StrMsg & "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        WK_StrMsg = WK_StrMsg & "</script>"
        Response.Write(WK_StrMsg)

    End Sub


End Class
