' Produces a PDF report for one fiscal year and prefecture. The page copies its parameters out of
' the session and builds a single SELECT that joins two yearly tables with insurer, prefecture,
' status and era masters. It runs that query over the "kokuho" ODBC connection, binds the first
' result table to a local RDLC report and streams the rendered PDF bytes as the whole response.
' Page_Load owns the control flow and the class fields are the shared state; Sql_Select_Set reads
' those fields, so it must run only after they are assigned. Any non-abort failure while querying
' or rendering is shown to the user as a browser alert through JMsgBox.
Option Explicit On

Imports SELNETIX.ClsCommon
Imports SELNETIX.CommonConst
Imports SELNETIX.WebCommonLogic
Imports Microsoft
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class H094F印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Login ID, copied from the session parameters on every load.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer            '都道府県番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                '保険者番号
    Private gﾈﾝｹﾞﾂ As Date          '処理年月
    Private gﾈﾝﾄﾞ As Date            '年度
    Private gdiv As Integer          '作成場所（1:Solrivo, 2:Kokuho, 99:Solrivo+Kokuho)
    Private gmenu As String         'メニュー種別で抽出条件が異なる場合は使用
    Private gikbn1 As Integer       '医保区分
    Private gikbn2 As Integer       '医保区分
    Private gikbn3 As Integer       '医保区分
    Private gskbn1 As String        'システム区分（文字列）　国民健康保険：'03'、健診：'04'
    Private gskbn2 As String        '該当者：'H'、後期高齢者：'K'
    Private gskbn3 As String        '国保：1　国保組合：3  後期高齢:5
    ''' <summary>
    ''' Composite key built in Page_Load from the year, processing month, prefecture, insurer and
    ''' creation place, each part given a fixed width for small values.
    ''' </summary>
    Private gchkkey As String

    Private gupdchk(8) As String        'ｱｯﾌﾟﾃﾞｰﾄした件数 0:ﾒｲﾝ 1:一般 2:介護 3:その他
    ''' <summary>
    ''' Helper instance that Sql_Select_Set uses to turn dates into Japanese-era labels.
    ''' </summary>
    Private cm As New ClsCommon
    ''' <summary>
    ''' Holds the Param_Struct taken from the session in Page_Load; every g-prefixed value below is
    ''' copied from it.
    ''' </summary>
    Dim pm As Param_Struct = New Param_Struct
    ''' <summary>
    ''' Entry point for the whole request: it checks the session, loads the parameters, then
    ''' queries, renders and writes the PDF, ending the response itself.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Without the session parameters nothing can be built, so the user is sent to the login
        ' page with mode=timeout. Response.Redirect with its default argument ends the response,
        ' so no code below runs in that case.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The cast assumes the session value is a Param_Struct; anything else raises
            ' InvalidCastException here, outside the Try.
            pm = CType(Session("Param"), Param_Struct)
        End If

        ' These copies feed the fields read by Sql_Select_Set, so they must stay ahead of the call
        ' that builds the SQL.
        guserid = pm.guserid                            'ログインIDをセット
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ      '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ          '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                         '処理年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                           '年度
        gdiv = pm.gdiv                              '作成場所（1:Solrivo, 2:Kokuho, 99:Solrivo+Kokuho) 
        gmenu = pm.gmenu                            'メニュー種別で抽出条件が異なる場合は使用
        gikbn1 = pm.gikbn1                          '医保区分
        gikbn2 = pm.gikbn2                          '医保区分
        gikbn3 = pm.gikbn3                          '医保区分
        gskbn1 = pm.gskbn1                          'システム区分（文字列）　国民健康保険：'03'、健診：'04'
        gskbn2 = pm.gskbn2                          '該当者：'H'、後期高齢者：'K'
        gskbn3 = pm.gskbn3                          '国保：1　国保組合：3  後期高齢:5

        ' Concatenates five fixed-format parts. For year 2020/04/01, month 2020/06/01, prefecture
        ' 13, insurer 5 and gdiv 1 it gives "2020" & "202006" & "13" & "005" & "01" =
        ' "20202020061300501". The d2/d3 formats only pad, so a value wider than the pad, such as
        ' gdiv 100, makes the key longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical folder of the application root, used to locate the .rdlc file.
        Dim path As String = System.Web.HttpContext.Current.Server.MapPath(Me.Request.ApplicationPath & "/")
        ' Created before the Try so that Finally can always reach it to disconnect.
        Dim odbc As OdbcDbIf = New OdbcDbIf
        ' Created empty so that ds is never Nothing when Finally disposes it, even if the query
        ' throws.
        Dim ds As DataSet = New DataSet("DataSet1")
        Dim dsRpt As Microsoft.Reporting.WebForms.ReportDataSource = New Microsoft.Reporting.WebForms.ReportDataSource
        ' The SQL is built before the Try, so a failure inside Sql_Select_Set (for example in
        ' GetWareki) is not caught by the handlers below.
        Dim wstrSql As String = Sql_Select_Set()

        Try
            ' Connection name passed to the OdbcDbIf wrapper; Disconnect in Finally runs whether
            ' or not this succeeds.
            odbc.Connect("kokuho")
            ' The returned DataSet replaces the empty one created above; only its first table is
            ' used.
            ds = odbc.ExecuteSql3(wstrSql, -1)

            ' Reset clears any earlier report definition and data sources on the viewer before the
            ' path and data are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = path + "H094F印.rdlc"

            dsRpt.Name = "DataSet1"                        'rdlcのファイル作成時に定義したデータセット名                                                                     
            ' Binds the whole first result table, so the report receives one row per tb1/tb2
            ' match, ordered by insurer code.
            dsRpt.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(dsRpt)

            Dim reportType As String = "PDF"
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim fileNameExtension As String = Nothing

            Dim warnings() As Microsoft.Reporting.WebForms.Warning = Nothing
            Dim streams() As String = Nothing
            Dim bytes As Byte()
            ' Renders straight to a byte array without displaying the viewer. Render fills the out
            ' parameters for MIME type, encoding, extension, streams and warnings, but nothing
            ' reads them afterwards.
            bytes = ReportViewer1.LocalReport.Render(reportType, Nothing, mimeType, encoding, fileNameExtension, streams, warnings)

            ' The content type is set by hand rather than taken from the mimeType returned by
            ' Render.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End stops the request by throwing ThreadAbortException. The empty handler
            ' below absorbs it so it is not reported as an error; the runtime rethrows it after
            ' the handler, and Finally still closes the connection.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException

        Catch ex As System.Exception
            ' Any other failure (connection, query, report path, rendering) becomes a browser
            ' alert. When it happens before the PDF is written, the page goes on to render
            ' normally with the alert script in its output.
            Call JMsgBox("Page_Load", ex.Message)

        Finally
            ' Runs on success, on abort and on error, so the ODBC connection is released on every
            ' path through the Try.
            odbc.Disconnect()

            ' Disposes whichever DataSet ds holds at this point: the query result, or the empty
            ' one from its declaration.
            ds.Dispose()
            dsRpt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns one SELECT text for the report. Each column is aliased with its table prefix (tb1_,
    ''' tb2_, hm1_ and so on) so that same-named columns from different tables stay distinct in the
    ''' result table. Filter values and labels are concatenated directly into the text from the
    ''' class fields.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim wstrSql As String

        wstrSql = ""
        wstrSql = "select "
        ' Key columns of tb1; the same three (NENDO, TCD, HCD) join tb2, the HENY101F42 subqueries
        ' and 状況F.
        wstrSql = wstrSql & " tb1.TCD as tb1_TCD"
        wstrSql = wstrSql & ",tb1.HCD as tb1_HCD"
        wstrSql = wstrSql & ",tb1.NENDO as tb1_NENDO"
        ' tb1 columns follow the pattern H1, then a block digit 1–9 or 0, then 01–07; the H2 group
        ' below repeats the same blocks.
        wstrSql = wstrSql & ",tb1.H101101 as tb1_H101101"
        wstrSql = wstrSql & ",tb1.H101102 as tb1_H101102"
        wstrSql = wstrSql & ",tb1.H101103 as tb1_H101103"
        wstrSql = wstrSql & ",tb1.H101104 as tb1_H101104"
        wstrSql = wstrSql & ",tb1.H101105 as tb1_H101105"
        wstrSql = wstrSql & ",tb1.H101106 as tb1_H101106"
        wstrSql = wstrSql & ",tb1.H101107 as tb1_H101107"
        wstrSql = wstrSql & ",tb1.H101201 as tb1_H101201"
        wstrSql = wstrSql & ",tb1.H101202 as tb1_H101202"
        wstrSql = wstrSql & ",tb1.H101203 as tb1_H101203"
        wstrSql = wstrSql & ",tb1.H101204 as tb1_H101204"
        wstrSql = wstrSql & ",tb1.H101205 as tb1_H101205"
        wstrSql = wstrSql & ",tb1.H101206 as tb1_H101206"
        wstrSql = wstrSql & ",tb1.H101207 as tb1_H101207"
        wstrSql = wstrSql & ",tb1.H101301 as tb1_H101301"
        wstrSql = wstrSql & ",tb1.H101302 as tb1_H101302"
        wstrSql = wstrSql & ",tb1.H101303 as tb1_H101303"
        wstrSql = wstrSql & ",tb1.H101304 as tb1_H101304"
        wstrSql = wstrSql & ",tb1.H101305 as tb1_H101305"
        wstrSql = wstrSql & ",tb1.H101306 as tb1_H101306"
        wstrSql = wstrSql & ",tb1.H101307 as tb1_H101307"
        wstrSql = wstrSql & ",tb1.H101401 as tb1_H101401"
        wstrSql = wstrSql & ",tb1.H101402 as tb1_H101402"
        wstrSql = wstrSql & ",tb1.H101403 as tb1_H101403"
        wstrSql = wstrSql & ",tb1.H101404 as tb1_H101404"
        wstrSql = wstrSql & ",tb1.H101405 as tb1_H101405"
        wstrSql = wstrSql & ",tb1.H101406 as tb1_H101406"
        wstrSql = wstrSql & ",tb1.H101407 as tb1_H101407"
        wstrSql = wstrSql & ",tb1.H101501 as tb1_H101501"
        wstrSql = wstrSql & ",tb1.H101502 as tb1_H101502"
        wstrSql = wstrSql & ",tb1.H101503 as tb1_H101503"
        wstrSql = wstrSql & ",tb1.H101504 as tb1_H101504"
        wstrSql = wstrSql & ",tb1.H101505 as tb1_H101505"
        wstrSql = wstrSql & ",tb1.H101506 as tb1_H101506"
        wstrSql = wstrSql & ",tb1.H101507 as tb1_H101507"
        wstrSql = wstrSql & ",tb1.H101601 as tb1_H101601"
        wstrSql = wstrSql & ",tb1.H101602 as tb1_H101602"
        wstrSql = wstrSql & ",tb1.H101603 as tb1_H101603"
        wstrSql = wstrSql & ",tb1.H101604 as tb1_H101604"
        wstrSql = wstrSql & ",tb1.H101605 as tb1_H101605"
        wstrSql = wstrSql & ",tb1.H101606 as tb1_H101606"
        wstrSql = wstrSql & ",tb1.H101607 as tb1_H101607"
        wstrSql = wstrSql & ",tb1.H101701 as tb1_H101701"
        wstrSql = wstrSql & ",tb1.H101702 as tb1_H101702"
        wstrSql = wstrSql & ",tb1.H101703 as tb1_H101703"
        wstrSql = wstrSql & ",tb1.H101704 as tb1_H101704"
        wstrSql = wstrSql & ",tb1.H101705 as tb1_H101705"
        wstrSql = wstrSql & ",tb1.H101706 as tb1_H101706"
        wstrSql = wstrSql & ",tb1.H101707 as tb1_H101707"
        wstrSql = wstrSql & ",tb1.H101801 as tb1_H101801"
        wstrSql = wstrSql & ",tb1.H101802 as tb1_H101802"
        wstrSql = wstrSql & ",tb1.H101803 as tb1_H101803"
        wstrSql = wstrSql & ",tb1.H101804 as tb1_H101804"
        wstrSql = wstrSql & ",tb1.H101805 as tb1_H101805"
        wstrSql = wstrSql & ",tb1.H101806 as tb1_H101806"
        wstrSql = wstrSql & ",tb1.H101807 as tb1_H101807"
        wstrSql = wstrSql & ",tb1.H101001 as tb1_H101001"
        wstrSql = wstrSql & ",tb1.H101002 as tb1_H101002"
        wstrSql = wstrSql & ",tb1.H101003 as tb1_H101003"
        wstrSql = wstrSql & ",tb1.H101004 as tb1_H101004"
        wstrSql = wstrSql & ",tb1.H101005 as tb1_H101005"
        wstrSql = wstrSql & ",tb1.H101006 as tb1_H101006"
        wstrSql = wstrSql & ",tb1.H101007 as tb1_H101007"
        wstrSql = wstrSql & ",tb1.H101901 as tb1_H101901"
        wstrSql = wstrSql & ",tb1.H101902 as tb1_H101902"
        wstrSql = wstrSql & ",tb1.H101903 as tb1_H101903"
        wstrSql = wstrSql & ",tb1.H101904 as tb1_H101904"
        wstrSql = wstrSql & ",tb1.H101905 as tb1_H101905"
        wstrSql = wstrSql & ",tb1.H101906 as tb1_H101906"
        wstrSql = wstrSql & ",tb1.H101907 as tb1_H101907"
        wstrSql = wstrSql & ",tb1.H201101 as tb1_H201101"
        wstrSql = wstrSql & ",tb1.H201102 as tb1_H201102"
        wstrSql = wstrSql & ",tb1.H201103 as tb1_H201103"
        wstrSql = wstrSql & ",tb1.H201104 as tb1_H201104"
        wstrSql = wstrSql & ",tb1.H201105 as tb1_H201105"
        wstrSql = wstrSql & ",tb1.H201106 as tb1_H201106"
        wstrSql = wstrSql & ",tb1.H201107 as tb1_H201107"
        wstrSql = wstrSql & ",tb1.H201201 as tb1_H201201"
        wstrSql = wstrSql & ",tb1.H201202 as tb1_H201202"
        wstrSql = wstrSql & ",tb1.H201203 as tb1_H201203"
        wstrSql = wstrSql & ",tb1.H201204 as tb1_H201204"
        wstrSql = wstrSql & ",tb1.H201205 as tb1_H201205"
        wstrSql = wstrSql & ",tb1.H201206 as tb1_H201206"
        wstrSql = wstrSql & ",tb1.H201207 as tb1_H201207"
        wstrSql = wstrSql & ",tb1.H201301 as tb1_H201301"
        wstrSql = wstrSql & ",tb1.H201302 as tb1_H201302"
        wstrSql = wstrSql & ",tb1.H201303 as tb1_H201303"
        wstrSql = wstrSql & ",tb1.H201304 as tb1_H201304"
        wstrSql = wstrSql & ",tb1.H201305 as tb1_H201305"
        wstrSql = wstrSql & ",tb1.H201306 as tb1_H201306"
        wstrSql = wstrSql & ",tb1.H201307 as tb1_H201307"
        wstrSql = wstrSql & ",tb1.H201401 as tb1_H201401"
        wstrSql = wstrSql & ",tb1.H201402 as tb1_H201402"
        wstrSql = wstrSql & ",tb1.H201403 as tb1_H201403"
        wstrSql = wstrSql & ",tb1.H201404 as tb1_H201404"
        wstrSql = wstrSql & ",tb1.H201405 as tb1_H201405"
        wstrSql = wstrSql & ",tb1.H201406 as tb1_H201406"
        wstrSql = wstrSql & ",tb1.H201407 as tb1_H201407"
        wstrSql = wstrSql & ",tb1.H201501 as tb1_H201501"
        wstrSql = wstrSql & ",tb1.H201502 as tb1_H201502"
        wstrSql = wstrSql & ",tb1.H201503 as tb1_H201503"
        wstrSql = wstrSql & ",tb1.H201504 as tb1_H201504"
        wstrSql = wstrSql & ",tb1.H201505 as tb1_H201505"
        wstrSql = wstrSql & ",tb1.H201506 as tb1_H201506"
        wstrSql = wstrSql & ",tb1.H201507 as tb1_H201507"
        wstrSql = wstrSql & ",tb1.H201601 as tb1_H201601"
        wstrSql = wstrSql & ",tb1.H201602 as tb1_H201602"
        wstrSql = wstrSql & ",tb1.H201603 as tb1_H201603"
        wstrSql = wstrSql & ",tb1.H201604 as tb1_H201604"
        wstrSql = wstrSql & ",tb1.H201605 as tb1_H201605"
        wstrSql = wstrSql & ",tb1.H201606 as tb1_H201606"
        wstrSql = wstrSql & ",tb1.H201607 as tb1_H201607"
        wstrSql = wstrSql & ",tb1.H201701 as tb1_H201701"
        wstrSql = wstrSql & ",tb1.H201702 as tb1_H201702"
        wstrSql = wstrSql & ",tb1.H201703 as tb1_H201703"
        wstrSql = wstrSql & ",tb1.H201704 as tb1_H201704"
        wstrSql = wstrSql & ",tb1.H201705 as tb1_H201705"
        wstrSql = wstrSql & ",tb1.H201706 as tb1_H201706"
        wstrSql = wstrSql & ",tb1.H201707 as tb1_H201707"
        wstrSql = wstrSql & ",tb1.H201801 as tb1_H201801"
        wstrSql = wstrSql & ",tb1.H201802 as tb1_H201802"
        wstrSql = wstrSql & ",tb1.H201803 as tb1_H201803"
        wstrSql = wstrSql & ",tb1.H201804 as tb1_H201804"
        wstrSql = wstrSql & ",tb1.H201805 as tb1_H201805"
        wstrSql = wstrSql & ",tb1.H201806 as tb1_H201806"
        wstrSql = wstrSql & ",tb1.H201807 as tb1_H201807"
        wstrSql = wstrSql & ",tb1.H201001 as tb1_H201001"
        wstrSql = wstrSql & ",tb1.H201002 as tb1_H201002"
        wstrSql = wstrSql & ",tb1.H201003 as tb1_H201003"
        wstrSql = wstrSql & ",tb1.H201004 as tb1_H201004"
        wstrSql = wstrSql & ",tb1.H201005 as tb1_H201005"
        wstrSql = wstrSql & ",tb1.H201006 as tb1_H201006"
        wstrSql = wstrSql & ",tb1.H201007 as tb1_H201007"
        wstrSql = wstrSql & ",tb1.H201901 as tb1_H201901"
        wstrSql = wstrSql & ",tb1.H201902 as tb1_H201902"
        wstrSql = wstrSql & ",tb1.H201903 as tb1_H201903"
        wstrSql = wstrSql & ",tb1.H201904 as tb1_H201904"
        wstrSql = wstrSql & ",tb1.H201905 as tb1_H201905"
        wstrSql = wstrSql & ",tb1.H201906 as tb1_H201906"
        wstrSql = wstrSql & ",tb1.H201907 as tb1_H201907"
        ' tb2 supplies the H3 and H4 groups. Unlike tb1, these have no 6 block (H3016xx/H4016xx),
        ' so each list jumps from block 5 to block 7.
        wstrSql = wstrSql & ",tb2.H301101 as tb2_H301101"
        wstrSql = wstrSql & ",tb2.H301102 as tb2_H301102"
        wstrSql = wstrSql & ",tb2.H301103 as tb2_H301103"
        wstrSql = wstrSql & ",tb2.H301104 as tb2_H301104"
        wstrSql = wstrSql & ",tb2.H301105 as tb2_H301105"
        wstrSql = wstrSql & ",tb2.H301106 as tb2_H301106"
        wstrSql = wstrSql & ",tb2.H301107 as tb2_H301107"
        wstrSql = wstrSql & ",tb2.H301201 as tb2_H301201"
        wstrSql = wstrSql & ",tb2.H301202 as tb2_H301202"
        wstrSql = wstrSql & ",tb2.H301203 as tb2_H301203"
        wstrSql = wstrSql & ",tb2.H301204 as tb2_H301204"
        wstrSql = wstrSql & ",tb2.H301205 as tb2_H301205"
        wstrSql = wstrSql & ",tb2.H301206 as tb2_H301206"
        wstrSql = wstrSql & ",tb2.H301207 as tb2_H301207"
        wstrSql = wstrSql & ",tb2.H301301 as tb2_H301301"
        wstrSql = wstrSql & ",tb2.H301302 as tb2_H301302"
        wstrSql = wstrSql & ",tb2.H301303 as tb2_H301303"
        wstrSql = wstrSql & ",tb2.H301304 as tb2_H301304"
        wstrSql = wstrSql & ",tb2.H301305 as tb2_H301305"
        wstrSql = wstrSql & ",tb2.H301306 as tb2_H301306"
        wstrSql = wstrSql & ",tb2.H301307 as tb2_H301307"
        wstrSql = wstrSql & ",tb2.H301401 as tb2_H301401"
        wstrSql = wstrSql & ",tb2.H301402 as tb2_H301402"
        wstrSql = wstrSql & ",tb2.H301403 as tb2_H301403"
        wstrSql = wstrSql & ",tb2.H301404 as tb2_H301404"
        wstrSql = wstrSql & ",tb2.H301405 as tb2_H301405"
        wstrSql = wstrSql & ",tb2.H301406 as tb2_H301406"
        wstrSql = wstrSql & ",tb2.H301407 as tb2_H301407"
        wstrSql = wstrSql & ",tb2.H301501 as tb2_H301501"
        wstrSql = wstrSql & ",tb2.H301502 as tb2_H301502"
        wstrSql = wstrSql & ",tb2.H301503 as tb2_H301503"
        wstrSql = wstrSql & ",tb2.H301504 as tb2_H301504"
        wstrSql = wstrSql & ",tb2.H301505 as tb2_H301505"
        wstrSql = wstrSql & ",tb2.H301506 as tb2_H301506"
        wstrSql = wstrSql & ",tb2.H301507 as tb2_H301507"

        wstrSql = wstrSql & ",tb2.H301701 as tb2_H301701"
        wstrSql = wstrSql & ",tb2.H301702 as tb2_H301702"
        wstrSql = wstrSql & ",tb2.H301703 as tb2_H301703"
        wstrSql = wstrSql & ",tb2.H301704 as tb2_H301704"
        wstrSql = wstrSql & ",tb2.H301705 as tb2_H301705"
        wstrSql = wstrSql & ",tb2.H301706 as tb2_H301706"
        wstrSql = wstrSql & ",tb2.H301707 as tb2_H301707"
        wstrSql = wstrSql & ",tb2.H301801 as tb2_H301801"
        wstrSql = wstrSql & ",tb2.H301802 as tb2_H301802"
        wstrSql = wstrSql & ",tb2.H301803 as tb2_H301803"
        wstrSql = wstrSql & ",tb2.H301804 as tb2_H301804"
        wstrSql = wstrSql & ",tb2.H301805 as tb2_H301805"
        wstrSql = wstrSql & ",tb2.H301806 as tb2_H301806"
        wstrSql = wstrSql & ",tb2.H301807 as tb2_H301807"
        wstrSql = wstrSql & ",tb2.H301001 as tb2_H301001"
        wstrSql = wstrSql & ",tb2.H301002 as tb2_H301002"
        wstrSql = wstrSql & ",tb2.H301003 as tb2_H301003"
        wstrSql = wstrSql & ",tb2.H301004 as tb2_H301004"
        wstrSql = wstrSql & ",tb2.H301005 as tb2_H301005"
        wstrSql = wstrSql & ",tb2.H301006 as tb2_H301006"
        wstrSql = wstrSql & ",tb2.H301007 as tb2_H301007"
        wstrSql = wstrSql & ",tb2.H301901 as tb2_H301901"
        wstrSql = wstrSql & ",tb2.H301902 as tb2_H301902"
        wstrSql = wstrSql & ",tb2.H301903 as tb2_H301903"
        wstrSql = wstrSql & ",tb2.H301904 as tb2_H301904"
        wstrSql = wstrSql & ",tb2.H301905 as tb2_H301905"
        wstrSql = wstrSql & ",tb2.H301906 as tb2_H301906"
        wstrSql = wstrSql & ",tb2.H301907 as tb2_H301907"

        wstrSql = wstrSql & ",tb2.H401101 as tb2_H401101"
        wstrSql = wstrSql & ",tb2.H401102 as tb2_H401102"
        wstrSql = wstrSql & ",tb2.H401103 as tb2_H401103"
        wstrSql = wstrSql & ",tb2.H401104 as tb2_H401104"
        wstrSql = wstrSql & ",tb2.H401105 as tb2_H401105"
        wstrSql = wstrSql & ",tb2.H401106 as tb2_H401106"
        wstrSql = wstrSql & ",tb2.H401107 as tb2_H401107"
        wstrSql = wstrSql & ",tb2.H401201 as tb2_H401201"
        wstrSql = wstrSql & ",tb2.H401202 as tb2_H401202"
        wstrSql = wstrSql & ",tb2.H401203 as tb2_H401203"
        wstrSql = wstrSql & ",tb2.H401204 as tb2_H401204"
        wstrSql = wstrSql & ",tb2.H401205 as tb2_H401205"
        wstrSql = wstrSql & ",tb2.H401206 as tb2_H401206"
        wstrSql = wstrSql & ",tb2.H401207 as tb2_H401207"
        wstrSql = wstrSql & ",tb2.H401301 as tb2_H401301"
        wstrSql = wstrSql & ",tb2.H401302 as tb2_H401302"
        wstrSql = wstrSql & ",tb2.H401303 as tb2_H401303"
        wstrSql = wstrSql & ",tb2.H401304 as tb2_H401304"
        wstrSql = wstrSql & ",tb2.H401305 as tb2_H401305"
        wstrSql = wstrSql & ",tb2.H401306 as tb2_H401306"
        wstrSql = wstrSql & ",tb2.H401307 as tb2_H401307"
        wstrSql = wstrSql & ",tb2.H401401 as tb2_H401401"
        wstrSql = wstrSql & ",tb2.H401402 as tb2_H401402"
        wstrSql = wstrSql & ",tb2.H401403 as tb2_H401403"
        wstrSql = wstrSql & ",tb2.H401404 as tb2_H401404"
        wstrSql = wstrSql & ",tb2.H401405 as tb2_H401405"
        wstrSql = wstrSql & ",tb2.H401406 as tb2_H401406"
        wstrSql = wstrSql & ",tb2.H401407 as tb2_H401407"
        wstrSql = wstrSql & ",tb2.H401501 as tb2_H401501"
        wstrSql = wstrSql & ",tb2.H401502 as tb2_H401502"
        wstrSql = wstrSql & ",tb2.H401503 as tb2_H401503"
        wstrSql = wstrSql & ",tb2.H401504 as tb2_H401504"
        wstrSql = wstrSql & ",tb2.H401505 as tb2_H401505"
        wstrSql = wstrSql & ",tb2.H401506 as tb2_H401506"
        wstrSql = wstrSql & ",tb2.H401507 as tb2_H401507"

        wstrSql = wstrSql & ",tb2.H401701 as tb2_H401701"
        wstrSql = wstrSql & ",tb2.H401702 as tb2_H401702"
        wstrSql = wstrSql & ",tb2.H401703 as tb2_H401703"
        wstrSql = wstrSql & ",tb2.H401704 as tb2_H401704"
        wstrSql = wstrSql & ",tb2.H401705 as tb2_H401705"
        wstrSql = wstrSql & ",tb2.H401706 as tb2_H401706"
        wstrSql = wstrSql & ",tb2.H401707 as tb2_H401707"
        wstrSql = wstrSql & ",tb2.H401801 as tb2_H401801"
        wstrSql = wstrSql & ",tb2.H401802 as tb2_H401802"
        wstrSql = wstrSql & ",tb2.H401803 as tb2_H401803"
        wstrSql = wstrSql & ",tb2.H401804 as tb2_H401804"
        wstrSql = wstrSql & ",tb2.H401805 as tb2_H401805"
        wstrSql = wstrSql & ",tb2.H401806 as tb2_H401806"
        wstrSql = wstrSql & ",tb2.H401807 as tb2_H401807"
        wstrSql = wstrSql & ",tb2.H401001 as tb2_H401001"
        wstrSql = wstrSql & ",tb2.H401002 as tb2_H401002"
        wstrSql = wstrSql & ",tb2.H401003 as tb2_H401003"
        wstrSql = wstrSql & ",tb2.H401004 as tb2_H401004"
        wstrSql = wstrSql & ",tb2.H401005 as tb2_H401005"
        wstrSql = wstrSql & ",tb2.H401006 as tb2_H401006"
        wstrSql = wstrSql & ",tb2.H401007 as tb2_H401007"
        wstrSql = wstrSql & ",tb2.H401901 as tb2_H401901"
        wstrSql = wstrSql & ",tb2.H401902 as tb2_H401902"
        wstrSql = wstrSql & ",tb2.H401903 as tb2_H401903"
        wstrSql = wstrSql & ",tb2.H401904 as tb2_H401904"
        wstrSql = wstrSql & ",tb2.H401905 as tb2_H401905"
        wstrSql = wstrSql & ",tb2.H401906 as tb2_H401906"
        wstrSql = wstrSql & ",tb2.H401907 as tb2_H401907"

        ' Each value comes from its own correlated subquery against HENY101F42 on the row's NENDO,
        ' TCD and HCD. A missing row yields NULL, and more than one matching row makes the scalar
        ' subquery fail at run time.
        wstrSql = wstrSql & ",(select H1141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        wstrSql = wstrSql & ",(select H1142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        wstrSql = wstrSql & ",(select H1143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        wstrSql = wstrSql & ",(select H1144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        wstrSql = wstrSql & ",(select H1145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        wstrSql = wstrSql & ",(select H1146 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        ' H1147 is not selected; the H1 and H2 sets take 41–46, 48 and 49.
        wstrSql = wstrSql & ",(select H1148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        wstrSql = wstrSql & ",(select H1149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"

        wstrSql = wstrSql & ",(select H2141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        wstrSql = wstrSql & ",(select H2142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        wstrSql = wstrSql & ",(select H2143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        wstrSql = wstrSql & ",(select H2144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        wstrSql = wstrSql & ",(select H2145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        wstrSql = wstrSql & ",(select H2146 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        wstrSql = wstrSql & ",(select H2148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        wstrSql = wstrSql & ",(select H2149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"

        ' The H3 and H4 sets take 41–45, 48 and 49, without 46 and 47.
        wstrSql = wstrSql & ",(select H3141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        wstrSql = wstrSql & ",(select H3142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        wstrSql = wstrSql & ",(select H3143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        wstrSql = wstrSql & ",(select H3144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        wstrSql = wstrSql & ",(select H3145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        wstrSql = wstrSql & ",(select H3148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        wstrSql = wstrSql & ",(select H3149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"

        wstrSql = wstrSql & ",(select H4141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        wstrSql = wstrSql & ",(select H4142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        wstrSql = wstrSql & ",(select H4143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        wstrSql = wstrSql & ",(select H4144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        wstrSql = wstrSql & ",(select H4145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        wstrSql = wstrSql & ",(select H4148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        wstrSql = wstrSql & ",(select H4149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"

        ' A single extra value from the same table, fetched once per row.
        wstrSql = wstrSql & ",(select H0151 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"

        ' Four era labels: two years before, one year before, the year itself and the year after.
        ' For example, year 2020/04/01 gives labels for 2018/04/01, 2019/04/01, 2020/04/01 and
        ' 2021/04/01. Spaces are stripped and each label is embedded as a literal, so every row
        ' carries the same four values.
        wstrSql = wstrSql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        wstrSql = wstrSql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        wstrSql = wstrSql & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        wstrSql = wstrSql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        ' Insurer and prefecture names from the masters; NULL when no master row exists.
        wstrSql = wstrSql & ", hm1.TNM as hm1_TNM"
        wstrSql = wstrSql & ", hm1.HNM as hm1_HNM"
        wstrSql = wstrSql & ", tm1.TNM as tm1_TNM"
        ' Shows the older insurer code when one is set above zero, otherwise the current one,
        ' zero-padded to three digits: oldhcd 12 gives "012", and oldhcd 0 with hcd 7 gives "007".
        ' A NULL oldhcd fails the test and falls through to hcd.
        wstrSql = wstrSql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        wstrSql = wstrSql & ", jm1.印刷F as jm1_印刷F"
        wstrSql = wstrSql & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is formatted to text here, so the report receives "HH:MM:SS" rather than a time
        ' value.
        wstrSql = wstrSql & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' Three era lookups: gm1 for the fiscal year, gm2 for the processing month and gm3 for
        ' stuki, each joined by date range below.
        wstrSql = wstrSql & ", gm1.GENGO as gm1_GENGO"
        wstrSql = wstrSql & ", gm1.SDATE as gm1_SDATE"
        wstrSql = wstrSql & ", gm2.GENGO as gm2_GENGO"
        wstrSql = wstrSql & ", gm2.SDATE as gm2_SDATE"
        wstrSql = wstrSql & ", gm3.GENGO as gm3_GENGO"
        wstrSql = wstrSql & ", gm3.SDATE as gm3_SDATE"

        ' Reference month, returned as a column and used for the gm3 era lookup.
        Dim stuki As DateTime
        ' VB's And binds tighter than Or, so the test reads as (1 to 299) or 0 or 999. For those
        ' insurer numbers the month goes back three months, otherwise two. With processing month
        ' 2020/06/01, insurer 150 gives 2020/03/01 and insurer 300 gives 2020/04/01. IIf evaluates
        ' both DateAdd calls and returns Object, which is converted to DateTime on assignment.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Embedded through the default string conversion of DateTime, which follows the current
        ' culture, unlike the yyyyMMdd form used for the gm3 join.
        wstrSql = wstrSql & ",'" & stuki & "' as stuki"

        wstrSql = wstrSql & " from HENYFINP1 as tb1"
        ' Inner join: a year/prefecture/insurer combination must exist in both tables to produce a
        ' row.
        wstrSql = wstrSql & " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Left joins keep the row when a master or status entry is missing; the joined columns
        ' then come back NULL.
        wstrSql = wstrSql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        wstrSql = wstrSql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' Only status rows with DIV='H' are joined.
        wstrSql = wstrSql & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The string literal is converted to Date for the comparison. For that single year value
        ' the gm1 lookup date moves five months later, to 2019/06/01; every other year uses its
        ' own date.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' GENGO rows match when SDATE <= date <= EDATE, compared as yyyyMMdd strings. If more
            ' than one row covers the date, the tb1 row repeats once per match.
            wstrSql = wstrSql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            wstrSql = wstrSql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        wstrSql = wstrSql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        wstrSql = wstrSql & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' Filters by year and prefecture only, so every insurer under the prefecture appears;
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ affects only stuki, not which rows are selected. The year is inserted
        ' through the default Date-to-string conversion.
        wstrSql = wstrSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' Sorts by the current insurer code, even where hm1_hcd shows the older code.
        wstrSql = wstrSql & " ORDER BY tb1.hcd "
        wstrSql = wstrSql & ";"

        Return (wstrSql)

    End Function


    ''' <summary>
    ''' Writes a JavaScript alert with a title and a message separated by a line break.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim wMsg As String

        wMsg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and line breaks so the text cannot
        ' close the single-quoted literal. The "\n" between the two parts is a JavaScript escape
        ' and is left unencoded on purpose.
        wMsg = wMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        wMsg = wMsg & "</script>"
        ' Goes into the normal page output, so the alert appears when the browser loads the page.
        Response.Write(wMsg)

    End Sub


End Class
