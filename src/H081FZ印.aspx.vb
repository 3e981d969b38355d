' Builds a PDF report for one prefecture and year. It reads request parameters from session state
' and builds one large SELECT over four joined per-year tables plus master, status and era
' lookups. It runs that query over ODBC and renders the rows through a local RDLC report.
' Page_Load copies the session parameters into page fields first, and Sql_Select_Set reads those
' fields, so the copy must come before the SQL is built. The rendered bytes go straight into the
' response and the request is ended; an exception in the database and rendering block instead
' closes the connection and shows a JavaScript alert through JMsgBox.
Option Explicit On
Imports System.Threading
Imports Microsoft.Reporting.WebForms

''' <summary>
''' A new page instance serves each request, so every field below starts empty and is refilled from
''' session state in Page_Load; none of them carries a value across postbacks.
''' </summary>
Public Class H081FZ印
    Inherits System.Web.UI.Page

    Dim guserid As String
    ''' <summary>
    ''' This is the prefecture filter: the WHERE clause in Sql_Select_Set matches tb1.TCD against
    ''' it, and the check key pads it to at least two digits.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Decides how far stuki steps back in Sql_Select_Set: 0, 1 through 299 and 999 go back three
    ''' months, and every other value goes back two. The check key pads it to at least three digits.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Base month for stuki and the date whose GENGO row gm2 picks; only its year and month enter
    ''' the check key, through the "yyyyMM" format.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Selects the year: tb1.NENDO must equal its culture-formatted text. It anchors the four era
    ''' label columns and, unless it is exactly 2019/01/01, the gm1 era lookup. Only its year enters
    ''' the check key.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' In this page it feeds only the check key, padded to at least two digits.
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
    ''' Built in Page_Load from the year of gﾈﾝﾄﾞ, the year and month of gﾈﾝｹﾞﾂ, then prefecture,
    ''' insurer and gdiv zero-padded to 2, 3 and 2 digits. For example 2019/04/01, 2019/10/01, 13, 5
    ''' and 1 give "20192019101300501". The pads are minimum widths, so a value wider than its pad
    ''' lengthens the key and shifts every later part.
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String
    ''' <summary>
    ''' Supplies GetWareki for the four era label columns that Sql_Select_Set builds.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' The initial empty struct is replaced by the session copy in Page_Load before any field is
    ''' read; if the session entry is missing, the request is redirected instead.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs the whole request in one pass: session check, parameter copy, SQL build, query, report
    ''' binding, PDF render and response write, in that order.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without a "Param" entry there is nothing to build the query from, so the user is sent
        ' back to the login page with mode=timeout.
        If Session("Param") Is Nothing Then
            ' Response.Redirect with a single argument ends the response, so for this request
            ' execution does not reach the parameter copy below.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The session value is cast back to Param_Struct here, before the Try; only the
            ' database and rendering steps further down are covered by the catch blocks.
            pm = CType(Session.Item("Param"), ClsCommon.Param_Struct)
        End If

        '定数取得
        guserid = pm.guserid
        ' These copies must run before Sql_Select_Set is called at the declaration of Sql_Select,
        ' because that function reads the page fields rather than taking parameters.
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

        '保険者＆年度でチェックキーを作成
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'レポートパス
        Dim strPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        ' One connection object serves the single query; it is opened inside the Try and closed on
        ' both the success path and the failure path.
        Dim OdbcDb As OdbcDbIf = New OdbcDbIf
        ' Named DataSet1 when created, but the variable is then replaced by the DataSet that
        ' ExecuteSql3 returns, so the report reads from that returned object.
        Dim Ds As New DataSet("DataSet1")
        ' Carries the first result table into the report under the data source name that the .rdlc
        ' definition expects.
        Dim rds1 As ReportDataSource = New ReportDataSource()
        ' The SQL text is built before the Try, so the connection is not yet open if building
        ' fails, and an exception raised there is not caught by the handlers below.
        Dim Sql_Select As String = Sql_Select_Set()

        Try
            'DB接続
            OdbcDb.Connect("kokuho")

            'Select
            Ds = OdbcDb.ExecuteSql3(Sql_Select, -1)

            ' Reset returns the viewer to its default state before the report path and data source
            ' are set, so only the one data source added below is bound.
            ReportViewer1.Reset()
            ' strPath is the physical folder of the application root, so the H081FZ印.rdlc
            ' definition must sit in that folder.
            ReportViewer1.LocalReport.ReportPath = strPath & "H081FZ印.rdlc"

            'DataSetを直接指定する場合
            rds1.Name = "DataSet1"
            ' Only the first table of the result is bound. The report's field bindings resolve
            ' against its column names, which are the aliases from Sql_Select_Set such as
            ' tb1_H101101 or hm1_hcd, so renaming an alias requires a matching change in the
            ' report.
            rds1.Value = Ds.Tables(0)
            ' Added after Reset, so the list holds exactly this one source when Render runs.
            ReportViewer1.LocalReport.DataSources.Add(rds1)

            'PDF出力
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            ' The render has already consumed the DataTable, so the connection and DataSet can be
            ' released before the bytes are sent.
            OdbcDb.Disconnect()
            Ds.Dispose()
            rds1 = Nothing
            ' The PDF content type is set only after Render has returned the bytes.
            Response.ContentType = "Application/pdf"
            ' The whole PDF is held in memory as one byte array and written in a single call.
            Response.BinaryWrite(bytes)
            ' Response.End ends the request by raising ThreadAbortException. The first Catch
            ' swallows it so the general handler does not treat the finished PDF as an error,
            ' disconnect a second time and append an alert to the PDF bytes.
            Response.End()

        Catch hoge As ThreadAbortException
            '無視
        Catch ex As Exception
            ' On failure the connection is closed here, because the Disconnect on the success path
            ' was either skipped or never reached.
            OdbcDb.Disconnect()
            ' The method name and the exception message go into an alert script. The page then
            ' continues its normal rendering, and the script comes ahead of the page markup
            ' because it was written during Load.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        End Try

    End Sub

    '@(f)
    '
    '機能：SQL文作成関数
    '
    '戻値：SQL文
    '
    Private Function Sql_Select_Set() As String

        ' Builds one SELECT returning the rows of the chosen year and prefecture: 603 columns from
        ' the four joined tables, 33 correlated scalar lookups, four era labels, master names,
        ' status fields, three era rows and a computed month. Values from the page fields are
        ' concatenated straight into the text, so this function depends on Page_Load having filled
        ' them.
        Dim Sql As String = ""
        Sql = ""

        ' Every selected column is aliased with a table prefix such as tb1_. The report binds to
        ' these alias names, so the prefix is part of that binding even where the raw names would
        ' not collide.
        Sql = "select "
        ' The key columns come only from tb1; the inner joins below guarantee that tb2 to tb4 hold
        ' the same NENDO, TCD and HCD.
        Sql = Sql & " tb1.TCD as tb1_TCD"
        Sql = Sql & ",tb1.HCD as tb1_HCD"
        Sql = Sql & ",tb1.NENDO as tb1_NENDO"
        ' tb1 contributes 165 columns in 11 runs of suffixes 01 to 15: the H1011 through H1018
        ' runs, then H1161, H1010 and H1019.
        Sql = Sql & ",tb1.H101101 as tb1_H101101"
        Sql = Sql & ",tb1.H101102 as tb1_H101102"
        Sql = Sql & ",tb1.H101103 as tb1_H101103"
        Sql = Sql & ",tb1.H101104 as tb1_H101104"
        Sql = Sql & ",tb1.H101105 as tb1_H101105"
        Sql = Sql & ",tb1.H101106 as tb1_H101106"
        Sql = Sql & ",tb1.H101107 as tb1_H101107"
        Sql = Sql & ",tb1.H101108 as tb1_H101108"
        Sql = Sql & ",tb1.H101109 as tb1_H101109"
        Sql = Sql & ",tb1.H101110 as tb1_H101110"
        Sql = Sql & ",tb1.H101111 as tb1_H101111"
        Sql = Sql & ",tb1.H101112 as tb1_H101112"
        Sql = Sql & ",tb1.H101113 as tb1_H101113"
        Sql = Sql & ",tb1.H101114 as tb1_H101114"
        Sql = Sql & ",tb1.H101115 as tb1_H101115"
        Sql = Sql & ",tb1.H101201 as tb1_H101201"
        Sql = Sql & ",tb1.H101202 as tb1_H101202"
        Sql = Sql & ",tb1.H101203 as tb1_H101203"
        Sql = Sql & ",tb1.H101204 as tb1_H101204"
        Sql = Sql & ",tb1.H101205 as tb1_H101205"
        Sql = Sql & ",tb1.H101206 as tb1_H101206"
        Sql = Sql & ",tb1.H101207 as tb1_H101207"
        Sql = Sql & ",tb1.H101208 as tb1_H101208"
        Sql = Sql & ",tb1.H101209 as tb1_H101209"
        Sql = Sql & ",tb1.H101210 as tb1_H101210"
        Sql = Sql & ",tb1.H101211 as tb1_H101211"
        Sql = Sql & ",tb1.H101212 as tb1_H101212"
        Sql = Sql & ",tb1.H101213 as tb1_H101213"
        Sql = Sql & ",tb1.H101214 as tb1_H101214"
        Sql = Sql & ",tb1.H101215 as tb1_H101215"
        Sql = Sql & ",tb1.H101301 as tb1_H101301"
        Sql = Sql & ",tb1.H101302 as tb1_H101302"
        Sql = Sql & ",tb1.H101303 as tb1_H101303"
        Sql = Sql & ",tb1.H101304 as tb1_H101304"
        Sql = Sql & ",tb1.H101305 as tb1_H101305"
        Sql = Sql & ",tb1.H101306 as tb1_H101306"
        Sql = Sql & ",tb1.H101307 as tb1_H101307"
        Sql = Sql & ",tb1.H101308 as tb1_H101308"
        Sql = Sql & ",tb1.H101309 as tb1_H101309"
        Sql = Sql & ",tb1.H101310 as tb1_H101310"
        Sql = Sql & ",tb1.H101311 as tb1_H101311"
        Sql = Sql & ",tb1.H101312 as tb1_H101312"
        Sql = Sql & ",tb1.H101313 as tb1_H101313"
        Sql = Sql & ",tb1.H101314 as tb1_H101314"
        Sql = Sql & ",tb1.H101315 as tb1_H101315"
        Sql = Sql & ",tb1.H101401 as tb1_H101401"
        Sql = Sql & ",tb1.H101402 as tb1_H101402"
        Sql = Sql & ",tb1.H101403 as tb1_H101403"
        Sql = Sql & ",tb1.H101404 as tb1_H101404"
        Sql = Sql & ",tb1.H101405 as tb1_H101405"
        Sql = Sql & ",tb1.H101406 as tb1_H101406"
        Sql = Sql & ",tb1.H101407 as tb1_H101407"
        Sql = Sql & ",tb1.H101408 as tb1_H101408"
        Sql = Sql & ",tb1.H101409 as tb1_H101409"
        Sql = Sql & ",tb1.H101410 as tb1_H101410"
        Sql = Sql & ",tb1.H101411 as tb1_H101411"
        Sql = Sql & ",tb1.H101412 as tb1_H101412"
        Sql = Sql & ",tb1.H101413 as tb1_H101413"
        Sql = Sql & ",tb1.H101414 as tb1_H101414"
        Sql = Sql & ",tb1.H101415 as tb1_H101415"
        Sql = Sql & ",tb1.H101501 as tb1_H101501"
        Sql = Sql & ",tb1.H101502 as tb1_H101502"
        Sql = Sql & ",tb1.H101503 as tb1_H101503"
        Sql = Sql & ",tb1.H101504 as tb1_H101504"
        Sql = Sql & ",tb1.H101505 as tb1_H101505"
        Sql = Sql & ",tb1.H101506 as tb1_H101506"
        Sql = Sql & ",tb1.H101507 as tb1_H101507"
        Sql = Sql & ",tb1.H101508 as tb1_H101508"
        Sql = Sql & ",tb1.H101509 as tb1_H101509"
        Sql = Sql & ",tb1.H101510 as tb1_H101510"
        Sql = Sql & ",tb1.H101511 as tb1_H101511"
        Sql = Sql & ",tb1.H101512 as tb1_H101512"
        Sql = Sql & ",tb1.H101513 as tb1_H101513"
        Sql = Sql & ",tb1.H101514 as tb1_H101514"
        Sql = Sql & ",tb1.H101515 as tb1_H101515"
        Sql = Sql & ",tb1.H101601 as tb1_H101601"
        Sql = Sql & ",tb1.H101602 as tb1_H101602"
        Sql = Sql & ",tb1.H101603 as tb1_H101603"
        Sql = Sql & ",tb1.H101604 as tb1_H101604"
        Sql = Sql & ",tb1.H101605 as tb1_H101605"
        Sql = Sql & ",tb1.H101606 as tb1_H101606"
        Sql = Sql & ",tb1.H101607 as tb1_H101607"
        Sql = Sql & ",tb1.H101608 as tb1_H101608"
        Sql = Sql & ",tb1.H101609 as tb1_H101609"
        Sql = Sql & ",tb1.H101610 as tb1_H101610"
        Sql = Sql & ",tb1.H101611 as tb1_H101611"
        Sql = Sql & ",tb1.H101612 as tb1_H101612"
        Sql = Sql & ",tb1.H101613 as tb1_H101613"
        Sql = Sql & ",tb1.H101614 as tb1_H101614"
        Sql = Sql & ",tb1.H101615 as tb1_H101615"
        Sql = Sql & ",tb1.H101701 as tb1_H101701"
        Sql = Sql & ",tb1.H101702 as tb1_H101702"
        Sql = Sql & ",tb1.H101703 as tb1_H101703"
        Sql = Sql & ",tb1.H101704 as tb1_H101704"
        Sql = Sql & ",tb1.H101705 as tb1_H101705"
        Sql = Sql & ",tb1.H101706 as tb1_H101706"
        Sql = Sql & ",tb1.H101707 as tb1_H101707"
        Sql = Sql & ",tb1.H101708 as tb1_H101708"
        Sql = Sql & ",tb1.H101709 as tb1_H101709"
        Sql = Sql & ",tb1.H101710 as tb1_H101710"
        Sql = Sql & ",tb1.H101711 as tb1_H101711"
        Sql = Sql & ",tb1.H101712 as tb1_H101712"
        Sql = Sql & ",tb1.H101713 as tb1_H101713"
        Sql = Sql & ",tb1.H101714 as tb1_H101714"
        Sql = Sql & ",tb1.H101715 as tb1_H101715"
        Sql = Sql & ",tb1.H101801 as tb1_H101801"
        Sql = Sql & ",tb1.H101802 as tb1_H101802"
        Sql = Sql & ",tb1.H101803 as tb1_H101803"
        Sql = Sql & ",tb1.H101804 as tb1_H101804"
        Sql = Sql & ",tb1.H101805 as tb1_H101805"
        Sql = Sql & ",tb1.H101806 as tb1_H101806"
        Sql = Sql & ",tb1.H101807 as tb1_H101807"
        Sql = Sql & ",tb1.H101808 as tb1_H101808"
        Sql = Sql & ",tb1.H101809 as tb1_H101809"
        Sql = Sql & ",tb1.H101810 as tb1_H101810"
        Sql = Sql & ",tb1.H101811 as tb1_H101811"
        Sql = Sql & ",tb1.H101812 as tb1_H101812"
        Sql = Sql & ",tb1.H101813 as tb1_H101813"
        Sql = Sql & ",tb1.H101814 as tb1_H101814"
        Sql = Sql & ",tb1.H101815 as tb1_H101815"
        Sql = Sql & ",tb1.H116101 as tb1_H116101"
        Sql = Sql & ",tb1.H116102 as tb1_H116102"
        Sql = Sql & ",tb1.H116103 as tb1_H116103"
        Sql = Sql & ",tb1.H116104 as tb1_H116104"
        Sql = Sql & ",tb1.H116105 as tb1_H116105"
        Sql = Sql & ",tb1.H116106 as tb1_H116106"
        Sql = Sql & ",tb1.H116107 as tb1_H116107"
        Sql = Sql & ",tb1.H116108 as tb1_H116108"
        Sql = Sql & ",tb1.H116109 as tb1_H116109"
        Sql = Sql & ",tb1.H116110 as tb1_H116110"
        Sql = Sql & ",tb1.H116111 as tb1_H116111"
        Sql = Sql & ",tb1.H116112 as tb1_H116112"
        Sql = Sql & ",tb1.H116113 as tb1_H116113"
        Sql = Sql & ",tb1.H116114 as tb1_H116114"
        Sql = Sql & ",tb1.H116115 as tb1_H116115"
        Sql = Sql & ",tb1.H101001 as tb1_H101001"
        Sql = Sql & ",tb1.H101002 as tb1_H101002"
        Sql = Sql & ",tb1.H101003 as tb1_H101003"
        Sql = Sql & ",tb1.H101004 as tb1_H101004"
        Sql = Sql & ",tb1.H101005 as tb1_H101005"
        Sql = Sql & ",tb1.H101006 as tb1_H101006"
        Sql = Sql & ",tb1.H101007 as tb1_H101007"
        Sql = Sql & ",tb1.H101008 as tb1_H101008"
        Sql = Sql & ",tb1.H101009 as tb1_H101009"
        Sql = Sql & ",tb1.H101010 as tb1_H101010"
        Sql = Sql & ",tb1.H101011 as tb1_H101011"
        Sql = Sql & ",tb1.H101012 as tb1_H101012"
        Sql = Sql & ",tb1.H101013 as tb1_H101013"
        Sql = Sql & ",tb1.H101014 as tb1_H101014"
        Sql = Sql & ",tb1.H101015 as tb1_H101015"
        Sql = Sql & ",tb1.H101901 as tb1_H101901"
        Sql = Sql & ",tb1.H101902 as tb1_H101902"
        Sql = Sql & ",tb1.H101903 as tb1_H101903"
        Sql = Sql & ",tb1.H101904 as tb1_H101904"
        Sql = Sql & ",tb1.H101905 as tb1_H101905"
        Sql = Sql & ",tb1.H101906 as tb1_H101906"
        Sql = Sql & ",tb1.H101907 as tb1_H101907"
        Sql = Sql & ",tb1.H101908 as tb1_H101908"
        Sql = Sql & ",tb1.H101909 as tb1_H101909"
        Sql = Sql & ",tb1.H101910 as tb1_H101910"
        Sql = Sql & ",tb1.H101911 as tb1_H101911"
        Sql = Sql & ",tb1.H101912 as tb1_H101912"
        Sql = Sql & ",tb1.H101913 as tb1_H101913"
        Sql = Sql & ",tb1.H101914 as tb1_H101914"
        Sql = Sql & ",tb1.H101915 as tb1_H101915"
        ' tb2 repeats tb1's layout with the 2 prefix: the same 11 runs of 01 to 15, 165 columns in
        ' all.
        Sql = Sql & ",tb2.H201101 as tb2_H201101"
        Sql = Sql & ",tb2.H201102 as tb2_H201102"
        Sql = Sql & ",tb2.H201103 as tb2_H201103"
        Sql = Sql & ",tb2.H201104 as tb2_H201104"
        Sql = Sql & ",tb2.H201105 as tb2_H201105"
        Sql = Sql & ",tb2.H201106 as tb2_H201106"
        Sql = Sql & ",tb2.H201107 as tb2_H201107"
        Sql = Sql & ",tb2.H201108 as tb2_H201108"
        Sql = Sql & ",tb2.H201109 as tb2_H201109"
        Sql = Sql & ",tb2.H201110 as tb2_H201110"
        Sql = Sql & ",tb2.H201111 as tb2_H201111"
        Sql = Sql & ",tb2.H201112 as tb2_H201112"
        Sql = Sql & ",tb2.H201113 as tb2_H201113"
        Sql = Sql & ",tb2.H201114 as tb2_H201114"
        Sql = Sql & ",tb2.H201115 as tb2_H201115"
        Sql = Sql & ",tb2.H201201 as tb2_H201201"
        Sql = Sql & ",tb2.H201202 as tb2_H201202"
        Sql = Sql & ",tb2.H201203 as tb2_H201203"
        Sql = Sql & ",tb2.H201204 as tb2_H201204"
        Sql = Sql & ",tb2.H201205 as tb2_H201205"
        Sql = Sql & ",tb2.H201206 as tb2_H201206"
        Sql = Sql & ",tb2.H201207 as tb2_H201207"
        Sql = Sql & ",tb2.H201208 as tb2_H201208"
        Sql = Sql & ",tb2.H201209 as tb2_H201209"
        Sql = Sql & ",tb2.H201210 as tb2_H201210"
        Sql = Sql & ",tb2.H201211 as tb2_H201211"
        Sql = Sql & ",tb2.H201212 as tb2_H201212"
        Sql = Sql & ",tb2.H201213 as tb2_H201213"
        Sql = Sql & ",tb2.H201214 as tb2_H201214"
        Sql = Sql & ",tb2.H201215 as tb2_H201215"
        Sql = Sql & ",tb2.H201301 as tb2_H201301"
        Sql = Sql & ",tb2.H201302 as tb2_H201302"
        Sql = Sql & ",tb2.H201303 as tb2_H201303"
        Sql = Sql & ",tb2.H201304 as tb2_H201304"
        Sql = Sql & ",tb2.H201305 as tb2_H201305"
        Sql = Sql & ",tb2.H201306 as tb2_H201306"
        Sql = Sql & ",tb2.H201307 as tb2_H201307"
        Sql = Sql & ",tb2.H201308 as tb2_H201308"
        Sql = Sql & ",tb2.H201309 as tb2_H201309"
        Sql = Sql & ",tb2.H201310 as tb2_H201310"
        Sql = Sql & ",tb2.H201311 as tb2_H201311"
        Sql = Sql & ",tb2.H201312 as tb2_H201312"
        Sql = Sql & ",tb2.H201313 as tb2_H201313"
        Sql = Sql & ",tb2.H201314 as tb2_H201314"
        Sql = Sql & ",tb2.H201315 as tb2_H201315"
        Sql = Sql & ",tb2.H201401 as tb2_H201401"
        Sql = Sql & ",tb2.H201402 as tb2_H201402"
        Sql = Sql & ",tb2.H201403 as tb2_H201403"
        Sql = Sql & ",tb2.H201404 as tb2_H201404"
        Sql = Sql & ",tb2.H201405 as tb2_H201405"
        Sql = Sql & ",tb2.H201406 as tb2_H201406"
        Sql = Sql & ",tb2.H201407 as tb2_H201407"
        Sql = Sql & ",tb2.H201408 as tb2_H201408"
        Sql = Sql & ",tb2.H201409 as tb2_H201409"
        Sql = Sql & ",tb2.H201410 as tb2_H201410"
        Sql = Sql & ",tb2.H201411 as tb2_H201411"
        Sql = Sql & ",tb2.H201412 as tb2_H201412"
        Sql = Sql & ",tb2.H201413 as tb2_H201413"
        Sql = Sql & ",tb2.H201414 as tb2_H201414"
        Sql = Sql & ",tb2.H201415 as tb2_H201415"
        Sql = Sql & ",tb2.H201501 as tb2_H201501"
        Sql = Sql & ",tb2.H201502 as tb2_H201502"
        Sql = Sql & ",tb2.H201503 as tb2_H201503"
        Sql = Sql & ",tb2.H201504 as tb2_H201504"
        Sql = Sql & ",tb2.H201505 as tb2_H201505"
        Sql = Sql & ",tb2.H201506 as tb2_H201506"
        Sql = Sql & ",tb2.H201507 as tb2_H201507"
        Sql = Sql & ",tb2.H201508 as tb2_H201508"
        Sql = Sql & ",tb2.H201509 as tb2_H201509"
        Sql = Sql & ",tb2.H201510 as tb2_H201510"
        Sql = Sql & ",tb2.H201511 as tb2_H201511"
        Sql = Sql & ",tb2.H201512 as tb2_H201512"
        Sql = Sql & ",tb2.H201513 as tb2_H201513"
        Sql = Sql & ",tb2.H201514 as tb2_H201514"
        Sql = Sql & ",tb2.H201515 as tb2_H201515"
        Sql = Sql & ",tb2.H201601 as tb2_H201601"
        Sql = Sql & ",tb2.H201602 as tb2_H201602"
        Sql = Sql & ",tb2.H201603 as tb2_H201603"
        Sql = Sql & ",tb2.H201604 as tb2_H201604"
        Sql = Sql & ",tb2.H201605 as tb2_H201605"
        Sql = Sql & ",tb2.H201606 as tb2_H201606"
        Sql = Sql & ",tb2.H201607 as tb2_H201607"
        Sql = Sql & ",tb2.H201608 as tb2_H201608"
        Sql = Sql & ",tb2.H201609 as tb2_H201609"
        Sql = Sql & ",tb2.H201610 as tb2_H201610"
        Sql = Sql & ",tb2.H201611 as tb2_H201611"
        Sql = Sql & ",tb2.H201612 as tb2_H201612"
        Sql = Sql & ",tb2.H201613 as tb2_H201613"
        Sql = Sql & ",tb2.H201614 as tb2_H201614"
        Sql = Sql & ",tb2.H201615 as tb2_H201615"
        Sql = Sql & ",tb2.H201701 as tb2_H201701"
        Sql = Sql & ",tb2.H201702 as tb2_H201702"
        Sql = Sql & ",tb2.H201703 as tb2_H201703"
        Sql = Sql & ",tb2.H201704 as tb2_H201704"
        Sql = Sql & ",tb2.H201705 as tb2_H201705"
        Sql = Sql & ",tb2.H201706 as tb2_H201706"
        Sql = Sql & ",tb2.H201707 as tb2_H201707"
        Sql = Sql & ",tb2.H201708 as tb2_H201708"
        Sql = Sql & ",tb2.H201709 as tb2_H201709"
        Sql = Sql & ",tb2.H201710 as tb2_H201710"
        Sql = Sql & ",tb2.H201711 as tb2_H201711"
        Sql = Sql & ",tb2.H201712 as tb2_H201712"
        Sql = Sql & ",tb2.H201713 as tb2_H201713"
        Sql = Sql & ",tb2.H201714 as tb2_H201714"
        Sql = Sql & ",tb2.H201715 as tb2_H201715"
        Sql = Sql & ",tb2.H201801 as tb2_H201801"
        Sql = Sql & ",tb2.H201802 as tb2_H201802"
        Sql = Sql & ",tb2.H201803 as tb2_H201803"
        Sql = Sql & ",tb2.H201804 as tb2_H201804"
        Sql = Sql & ",tb2.H201805 as tb2_H201805"
        Sql = Sql & ",tb2.H201806 as tb2_H201806"
        Sql = Sql & ",tb2.H201807 as tb2_H201807"
        Sql = Sql & ",tb2.H201808 as tb2_H201808"
        Sql = Sql & ",tb2.H201809 as tb2_H201809"
        Sql = Sql & ",tb2.H201810 as tb2_H201810"
        Sql = Sql & ",tb2.H201811 as tb2_H201811"
        Sql = Sql & ",tb2.H201812 as tb2_H201812"
        Sql = Sql & ",tb2.H201813 as tb2_H201813"
        Sql = Sql & ",tb2.H201814 as tb2_H201814"
        Sql = Sql & ",tb2.H201815 as tb2_H201815"
        Sql = Sql & ",tb2.H216101 as tb2_H216101"
        Sql = Sql & ",tb2.H216102 as tb2_H216102"
        Sql = Sql & ",tb2.H216103 as tb2_H216103"
        Sql = Sql & ",tb2.H216104 as tb2_H216104"
        Sql = Sql & ",tb2.H216105 as tb2_H216105"
        Sql = Sql & ",tb2.H216106 as tb2_H216106"
        Sql = Sql & ",tb2.H216107 as tb2_H216107"
        Sql = Sql & ",tb2.H216108 as tb2_H216108"
        Sql = Sql & ",tb2.H216109 as tb2_H216109"
        Sql = Sql & ",tb2.H216110 as tb2_H216110"
        Sql = Sql & ",tb2.H216111 as tb2_H216111"
        Sql = Sql & ",tb2.H216112 as tb2_H216112"
        Sql = Sql & ",tb2.H216113 as tb2_H216113"
        Sql = Sql & ",tb2.H216114 as tb2_H216114"
        Sql = Sql & ",tb2.H216115 as tb2_H216115"
        Sql = Sql & ",tb2.H201001 as tb2_H201001"
        Sql = Sql & ",tb2.H201002 as tb2_H201002"
        Sql = Sql & ",tb2.H201003 as tb2_H201003"
        Sql = Sql & ",tb2.H201004 as tb2_H201004"
        Sql = Sql & ",tb2.H201005 as tb2_H201005"
        Sql = Sql & ",tb2.H201006 as tb2_H201006"
        Sql = Sql & ",tb2.H201007 as tb2_H201007"
        Sql = Sql & ",tb2.H201008 as tb2_H201008"
        Sql = Sql & ",tb2.H201009 as tb2_H201009"
        Sql = Sql & ",tb2.H201010 as tb2_H201010"
        Sql = Sql & ",tb2.H201011 as tb2_H201011"
        Sql = Sql & ",tb2.H201012 as tb2_H201012"
        Sql = Sql & ",tb2.H201013 as tb2_H201013"
        Sql = Sql & ",tb2.H201014 as tb2_H201014"
        Sql = Sql & ",tb2.H201015 as tb2_H201015"
        Sql = Sql & ",tb2.H201901 as tb2_H201901"
        Sql = Sql & ",tb2.H201902 as tb2_H201902"
        Sql = Sql & ",tb2.H201903 as tb2_H201903"
        Sql = Sql & ",tb2.H201904 as tb2_H201904"
        Sql = Sql & ",tb2.H201905 as tb2_H201905"
        Sql = Sql & ",tb2.H201906 as tb2_H201906"
        Sql = Sql & ",tb2.H201907 as tb2_H201907"
        Sql = Sql & ",tb2.H201908 as tb2_H201908"
        Sql = Sql & ",tb2.H201909 as tb2_H201909"
        Sql = Sql & ",tb2.H201910 as tb2_H201910"
        Sql = Sql & ",tb2.H201911 as tb2_H201911"
        Sql = Sql & ",tb2.H201912 as tb2_H201912"
        Sql = Sql & ",tb2.H201913 as tb2_H201913"
        Sql = Sql & ",tb2.H201914 as tb2_H201914"
        Sql = Sql & ",tb2.H201915 as tb2_H201915"
        ' tb3 has 9 runs and 135 columns: H3011 to H3015, H3017, H3018, H3010 and H3019. Its run
        ' list has no 6 position and no 161 run of the kind tb1 and tb2 carry.
        Sql = Sql & ",tb3.H301101 as tb3_H301101"
        Sql = Sql & ",tb3.H301102 as tb3_H301102"
        Sql = Sql & ",tb3.H301103 as tb3_H301103"
        Sql = Sql & ",tb3.H301104 as tb3_H301104"
        Sql = Sql & ",tb3.H301105 as tb3_H301105"
        Sql = Sql & ",tb3.H301106 as tb3_H301106"
        Sql = Sql & ",tb3.H301107 as tb3_H301107"
        Sql = Sql & ",tb3.H301108 as tb3_H301108"
        Sql = Sql & ",tb3.H301109 as tb3_H301109"
        Sql = Sql & ",tb3.H301110 as tb3_H301110"
        Sql = Sql & ",tb3.H301111 as tb3_H301111"
        Sql = Sql & ",tb3.H301112 as tb3_H301112"
        Sql = Sql & ",tb3.H301113 as tb3_H301113"
        Sql = Sql & ",tb3.H301114 as tb3_H301114"
        Sql = Sql & ",tb3.H301115 as tb3_H301115"
        Sql = Sql & ",tb3.H301201 as tb3_H301201"
        Sql = Sql & ",tb3.H301202 as tb3_H301202"
        Sql = Sql & ",tb3.H301203 as tb3_H301203"
        Sql = Sql & ",tb3.H301204 as tb3_H301204"
        Sql = Sql & ",tb3.H301205 as tb3_H301205"
        Sql = Sql & ",tb3.H301206 as tb3_H301206"
        Sql = Sql & ",tb3.H301207 as tb3_H301207"
        Sql = Sql & ",tb3.H301208 as tb3_H301208"
        Sql = Sql & ",tb3.H301209 as tb3_H301209"
        Sql = Sql & ",tb3.H301210 as tb3_H301210"
        Sql = Sql & ",tb3.H301211 as tb3_H301211"
        Sql = Sql & ",tb3.H301212 as tb3_H301212"
        Sql = Sql & ",tb3.H301213 as tb3_H301213"
        Sql = Sql & ",tb3.H301214 as tb3_H301214"
        Sql = Sql & ",tb3.H301215 as tb3_H301215"
        Sql = Sql & ",tb3.H301301 as tb3_H301301"
        Sql = Sql & ",tb3.H301302 as tb3_H301302"
        Sql = Sql & ",tb3.H301303 as tb3_H301303"
        Sql = Sql & ",tb3.H301304 as tb3_H301304"
        Sql = Sql & ",tb3.H301305 as tb3_H301305"
        Sql = Sql & ",tb3.H301306 as tb3_H301306"
        Sql = Sql & ",tb3.H301307 as tb3_H301307"
        Sql = Sql & ",tb3.H301308 as tb3_H301308"
        Sql = Sql & ",tb3.H301309 as tb3_H301309"
        Sql = Sql & ",tb3.H301310 as tb3_H301310"
        Sql = Sql & ",tb3.H301311 as tb3_H301311"
        Sql = Sql & ",tb3.H301312 as tb3_H301312"
        Sql = Sql & ",tb3.H301313 as tb3_H301313"
        Sql = Sql & ",tb3.H301314 as tb3_H301314"
        Sql = Sql & ",tb3.H301315 as tb3_H301315"
        Sql = Sql & ",tb3.H301401 as tb3_H301401"
        Sql = Sql & ",tb3.H301402 as tb3_H301402"
        Sql = Sql & ",tb3.H301403 as tb3_H301403"
        Sql = Sql & ",tb3.H301404 as tb3_H301404"
        Sql = Sql & ",tb3.H301405 as tb3_H301405"
        Sql = Sql & ",tb3.H301406 as tb3_H301406"
        Sql = Sql & ",tb3.H301407 as tb3_H301407"
        Sql = Sql & ",tb3.H301408 as tb3_H301408"
        Sql = Sql & ",tb3.H301409 as tb3_H301409"
        Sql = Sql & ",tb3.H301410 as tb3_H301410"
        Sql = Sql & ",tb3.H301411 as tb3_H301411"
        Sql = Sql & ",tb3.H301412 as tb3_H301412"
        Sql = Sql & ",tb3.H301413 as tb3_H301413"
        Sql = Sql & ",tb3.H301414 as tb3_H301414"
        Sql = Sql & ",tb3.H301415 as tb3_H301415"
        Sql = Sql & ",tb3.H301501 as tb3_H301501"
        Sql = Sql & ",tb3.H301502 as tb3_H301502"
        Sql = Sql & ",tb3.H301503 as tb3_H301503"
        Sql = Sql & ",tb3.H301504 as tb3_H301504"
        Sql = Sql & ",tb3.H301505 as tb3_H301505"
        Sql = Sql & ",tb3.H301506 as tb3_H301506"
        Sql = Sql & ",tb3.H301507 as tb3_H301507"
        Sql = Sql & ",tb3.H301508 as tb3_H301508"
        Sql = Sql & ",tb3.H301509 as tb3_H301509"
        Sql = Sql & ",tb3.H301510 as tb3_H301510"
        Sql = Sql & ",tb3.H301511 as tb3_H301511"
        Sql = Sql & ",tb3.H301512 as tb3_H301512"
        Sql = Sql & ",tb3.H301513 as tb3_H301513"
        Sql = Sql & ",tb3.H301514 as tb3_H301514"
        Sql = Sql & ",tb3.H301515 as tb3_H301515"
        Sql = Sql & ",tb3.H301701 as tb3_H301701"
        Sql = Sql & ",tb3.H301702 as tb3_H301702"
        Sql = Sql & ",tb3.H301703 as tb3_H301703"
        Sql = Sql & ",tb3.H301704 as tb3_H301704"
        Sql = Sql & ",tb3.H301705 as tb3_H301705"
        Sql = Sql & ",tb3.H301706 as tb3_H301706"
        Sql = Sql & ",tb3.H301707 as tb3_H301707"
        Sql = Sql & ",tb3.H301708 as tb3_H301708"
        Sql = Sql & ",tb3.H301709 as tb3_H301709"
        Sql = Sql & ",tb3.H301710 as tb3_H301710"
        Sql = Sql & ",tb3.H301711 as tb3_H301711"
        Sql = Sql & ",tb3.H301712 as tb3_H301712"
        Sql = Sql & ",tb3.H301713 as tb3_H301713"
        Sql = Sql & ",tb3.H301714 as tb3_H301714"
        Sql = Sql & ",tb3.H301715 as tb3_H301715"
        Sql = Sql & ",tb3.H301801 as tb3_H301801"
        Sql = Sql & ",tb3.H301802 as tb3_H301802"
        Sql = Sql & ",tb3.H301803 as tb3_H301803"
        Sql = Sql & ",tb3.H301804 as tb3_H301804"
        Sql = Sql & ",tb3.H301805 as tb3_H301805"
        Sql = Sql & ",tb3.H301806 as tb3_H301806"
        Sql = Sql & ",tb3.H301807 as tb3_H301807"
        Sql = Sql & ",tb3.H301808 as tb3_H301808"
        Sql = Sql & ",tb3.H301809 as tb3_H301809"
        Sql = Sql & ",tb3.H301810 as tb3_H301810"
        Sql = Sql & ",tb3.H301811 as tb3_H301811"
        Sql = Sql & ",tb3.H301812 as tb3_H301812"
        Sql = Sql & ",tb3.H301813 as tb3_H301813"
        Sql = Sql & ",tb3.H301814 as tb3_H301814"
        Sql = Sql & ",tb3.H301815 as tb3_H301815"
        Sql = Sql & ",tb3.H301001 as tb3_H301001"
        Sql = Sql & ",tb3.H301002 as tb3_H301002"
        Sql = Sql & ",tb3.H301003 as tb3_H301003"
        Sql = Sql & ",tb3.H301004 as tb3_H301004"
        Sql = Sql & ",tb3.H301005 as tb3_H301005"
        Sql = Sql & ",tb3.H301006 as tb3_H301006"
        Sql = Sql & ",tb3.H301007 as tb3_H301007"
        Sql = Sql & ",tb3.H301008 as tb3_H301008"
        Sql = Sql & ",tb3.H301009 as tb3_H301009"
        Sql = Sql & ",tb3.H301010 as tb3_H301010"
        Sql = Sql & ",tb3.H301011 as tb3_H301011"
        Sql = Sql & ",tb3.H301012 as tb3_H301012"
        Sql = Sql & ",tb3.H301013 as tb3_H301013"
        Sql = Sql & ",tb3.H301014 as tb3_H301014"
        Sql = Sql & ",tb3.H301015 as tb3_H301015"
        Sql = Sql & ",tb3.H301901 as tb3_H301901"
        Sql = Sql & ",tb3.H301902 as tb3_H301902"
        Sql = Sql & ",tb3.H301903 as tb3_H301903"
        Sql = Sql & ",tb3.H301904 as tb3_H301904"
        Sql = Sql & ",tb3.H301905 as tb3_H301905"
        Sql = Sql & ",tb3.H301906 as tb3_H301906"
        Sql = Sql & ",tb3.H301907 as tb3_H301907"
        Sql = Sql & ",tb3.H301908 as tb3_H301908"
        Sql = Sql & ",tb3.H301909 as tb3_H301909"
        Sql = Sql & ",tb3.H301910 as tb3_H301910"
        Sql = Sql & ",tb3.H301911 as tb3_H301911"
        Sql = Sql & ",tb3.H301912 as tb3_H301912"
        Sql = Sql & ",tb3.H301913 as tb3_H301913"
        Sql = Sql & ",tb3.H301914 as tb3_H301914"
        Sql = Sql & ",tb3.H301915 as tb3_H301915"
        ' tb4 follows the same 9-run, 135-column layout as tb3, with the 4 prefix.
        Sql = Sql & ",tb4.H401101 as tb4_H401101"
        Sql = Sql & ",tb4.H401102 as tb4_H401102"
        Sql = Sql & ",tb4.H401103 as tb4_H401103"
        Sql = Sql & ",tb4.H401104 as tb4_H401104"
        Sql = Sql & ",tb4.H401105 as tb4_H401105"
        Sql = Sql & ",tb4.H401106 as tb4_H401106"
        Sql = Sql & ",tb4.H401107 as tb4_H401107"
        Sql = Sql & ",tb4.H401108 as tb4_H401108"
        Sql = Sql & ",tb4.H401109 as tb4_H401109"
        Sql = Sql & ",tb4.H401110 as tb4_H401110"
        Sql = Sql & ",tb4.H401111 as tb4_H401111"
        Sql = Sql & ",tb4.H401112 as tb4_H401112"
        Sql = Sql & ",tb4.H401113 as tb4_H401113"
        Sql = Sql & ",tb4.H401114 as tb4_H401114"
        Sql = Sql & ",tb4.H401115 as tb4_H401115"
        Sql = Sql & ",tb4.H401201 as tb4_H401201"
        Sql = Sql & ",tb4.H401202 as tb4_H401202"
        Sql = Sql & ",tb4.H401203 as tb4_H401203"
        Sql = Sql & ",tb4.H401204 as tb4_H401204"
        Sql = Sql & ",tb4.H401205 as tb4_H401205"
        Sql = Sql & ",tb4.H401206 as tb4_H401206"
        Sql = Sql & ",tb4.H401207 as tb4_H401207"
        Sql = Sql & ",tb4.H401208 as tb4_H401208"
        Sql = Sql & ",tb4.H401209 as tb4_H401209"
        Sql = Sql & ",tb4.H401210 as tb4_H401210"
        Sql = Sql & ",tb4.H401211 as tb4_H401211"
        Sql = Sql & ",tb4.H401212 as tb4_H401212"
        Sql = Sql & ",tb4.H401213 as tb4_H401213"
        Sql = Sql & ",tb4.H401214 as tb4_H401214"
        Sql = Sql & ",tb4.H401215 as tb4_H401215"
        Sql = Sql & ",tb4.H401301 as tb4_H401301"
        Sql = Sql & ",tb4.H401302 as tb4_H401302"
        Sql = Sql & ",tb4.H401303 as tb4_H401303"
        Sql = Sql & ",tb4.H401304 as tb4_H401304"
        Sql = Sql & ",tb4.H401305 as tb4_H401305"
        Sql = Sql & ",tb4.H401306 as tb4_H401306"
        Sql = Sql & ",tb4.H401307 as tb4_H401307"
        Sql = Sql & ",tb4.H401308 as tb4_H401308"
        Sql = Sql & ",tb4.H401309 as tb4_H401309"
        Sql = Sql & ",tb4.H401310 as tb4_H401310"
        Sql = Sql & ",tb4.H401311 as tb4_H401311"
        Sql = Sql & ",tb4.H401312 as tb4_H401312"
        Sql = Sql & ",tb4.H401313 as tb4_H401313"
        Sql = Sql & ",tb4.H401314 as tb4_H401314"
        Sql = Sql & ",tb4.H401315 as tb4_H401315"
        Sql = Sql & ",tb4.H401401 as tb4_H401401"
        Sql = Sql & ",tb4.H401402 as tb4_H401402"
        Sql = Sql & ",tb4.H401403 as tb4_H401403"
        Sql = Sql & ",tb4.H401404 as tb4_H401404"
        Sql = Sql & ",tb4.H401405 as tb4_H401405"
        Sql = Sql & ",tb4.H401406 as tb4_H401406"
        Sql = Sql & ",tb4.H401407 as tb4_H401407"
        Sql = Sql & ",tb4.H401408 as tb4_H401408"
        Sql = Sql & ",tb4.H401409 as tb4_H401409"
        Sql = Sql & ",tb4.H401410 as tb4_H401410"
        Sql = Sql & ",tb4.H401411 as tb4_H401411"
        Sql = Sql & ",tb4.H401412 as tb4_H401412"
        Sql = Sql & ",tb4.H401413 as tb4_H401413"
        Sql = Sql & ",tb4.H401414 as tb4_H401414"
        Sql = Sql & ",tb4.H401415 as tb4_H401415"
        Sql = Sql & ",tb4.H401501 as tb4_H401501"
        Sql = Sql & ",tb4.H401502 as tb4_H401502"
        Sql = Sql & ",tb4.H401503 as tb4_H401503"
        Sql = Sql & ",tb4.H401504 as tb4_H401504"
        Sql = Sql & ",tb4.H401505 as tb4_H401505"
        Sql = Sql & ",tb4.H401506 as tb4_H401506"
        Sql = Sql & ",tb4.H401507 as tb4_H401507"
        Sql = Sql & ",tb4.H401508 as tb4_H401508"
        Sql = Sql & ",tb4.H401509 as tb4_H401509"
        Sql = Sql & ",tb4.H401510 as tb4_H401510"
        Sql = Sql & ",tb4.H401511 as tb4_H401511"
        Sql = Sql & ",tb4.H401512 as tb4_H401512"
        Sql = Sql & ",tb4.H401513 as tb4_H401513"
        Sql = Sql & ",tb4.H401514 as tb4_H401514"
        Sql = Sql & ",tb4.H401515 as tb4_H401515"
        Sql = Sql & ",tb4.H401701 as tb4_H401701"
        Sql = Sql & ",tb4.H401702 as tb4_H401702"
        Sql = Sql & ",tb4.H401703 as tb4_H401703"
        Sql = Sql & ",tb4.H401704 as tb4_H401704"
        Sql = Sql & ",tb4.H401705 as tb4_H401705"
        Sql = Sql & ",tb4.H401706 as tb4_H401706"
        Sql = Sql & ",tb4.H401707 as tb4_H401707"
        Sql = Sql & ",tb4.H401708 as tb4_H401708"
        Sql = Sql & ",tb4.H401709 as tb4_H401709"
        Sql = Sql & ",tb4.H401710 as tb4_H401710"
        Sql = Sql & ",tb4.H401711 as tb4_H401711"
        Sql = Sql & ",tb4.H401712 as tb4_H401712"
        Sql = Sql & ",tb4.H401713 as tb4_H401713"
        Sql = Sql & ",tb4.H401714 as tb4_H401714"
        Sql = Sql & ",tb4.H401715 as tb4_H401715"
        Sql = Sql & ",tb4.H401801 as tb4_H401801"
        Sql = Sql & ",tb4.H401802 as tb4_H401802"
        Sql = Sql & ",tb4.H401803 as tb4_H401803"
        Sql = Sql & ",tb4.H401804 as tb4_H401804"
        Sql = Sql & ",tb4.H401805 as tb4_H401805"
        Sql = Sql & ",tb4.H401806 as tb4_H401806"
        Sql = Sql & ",tb4.H401807 as tb4_H401807"
        Sql = Sql & ",tb4.H401808 as tb4_H401808"
        Sql = Sql & ",tb4.H401809 as tb4_H401809"
        Sql = Sql & ",tb4.H401810 as tb4_H401810"
        Sql = Sql & ",tb4.H401811 as tb4_H401811"
        Sql = Sql & ",tb4.H401812 as tb4_H401812"
        Sql = Sql & ",tb4.H401813 as tb4_H401813"
        Sql = Sql & ",tb4.H401814 as tb4_H401814"
        Sql = Sql & ",tb4.H401815 as tb4_H401815"
        Sql = Sql & ",tb4.H401001 as tb4_H401001"
        Sql = Sql & ",tb4.H401002 as tb4_H401002"
        Sql = Sql & ",tb4.H401003 as tb4_H401003"
        Sql = Sql & ",tb4.H401004 as tb4_H401004"
        Sql = Sql & ",tb4.H401005 as tb4_H401005"
        Sql = Sql & ",tb4.H401006 as tb4_H401006"
        Sql = Sql & ",tb4.H401007 as tb4_H401007"
        Sql = Sql & ",tb4.H401008 as tb4_H401008"
        Sql = Sql & ",tb4.H401009 as tb4_H401009"
        Sql = Sql & ",tb4.H401010 as tb4_H401010"
        Sql = Sql & ",tb4.H401011 as tb4_H401011"
        Sql = Sql & ",tb4.H401012 as tb4_H401012"
        Sql = Sql & ",tb4.H401013 as tb4_H401013"
        Sql = Sql & ",tb4.H401014 as tb4_H401014"
        Sql = Sql & ",tb4.H401015 as tb4_H401015"
        Sql = Sql & ",tb4.H401901 as tb4_H401901"
        Sql = Sql & ",tb4.H401902 as tb4_H401902"
        Sql = Sql & ",tb4.H401903 as tb4_H401903"
        Sql = Sql & ",tb4.H401904 as tb4_H401904"
        Sql = Sql & ",tb4.H401905 as tb4_H401905"
        Sql = Sql & ",tb4.H401906 as tb4_H401906"
        Sql = Sql & ",tb4.H401907 as tb4_H401907"
        Sql = Sql & ",tb4.H401908 as tb4_H401908"
        Sql = Sql & ",tb4.H401909 as tb4_H401909"
        Sql = Sql & ",tb4.H401910 as tb4_H401910"
        Sql = Sql & ",tb4.H401911 as tb4_H401911"
        Sql = Sql & ",tb4.H401912 as tb4_H401912"
        Sql = Sql & ",tb4.H401913 as tb4_H401913"
        Sql = Sql & ",tb4.H401914 as tb4_H401914"
        Sql = Sql & ",tb4.H401915 as tb4_H401915"

        ' Each of these 33 lookups is a scalar subquery on HENY092F12 matched on the current tb1
        ' row's NENDO, TCD and HCD. A missing row yields NULL without dropping the insurer, while
        ' more than one matching row makes the database reject the whole query.
        Sql = Sql & ",(select H1501 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1501"

        Sql = Sql & ",(select H1502 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1502"

        Sql = Sql & ",(select H1503 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1503"

        ' The 311 column sits between the 503 and 504 columns in this run; like every lookup here,
        ' its alias is the bare column name with no table prefix.
        Sql = Sql & ",(select H1311 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1311"

        Sql = Sql & ",(select H1504 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1504"

        Sql = Sql & ",(select H1505 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1505"

        Sql = Sql & ",(select H1506 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1506"

        Sql = Sql & ",(select H1508 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1508"

        Sql = Sql & ",(select H1509 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H1509"

        Sql = Sql & ",(select H2501 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2501"

        Sql = Sql & ",(select H2502 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2502"

        Sql = Sql & ",(select H2503 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2503"

        Sql = Sql & ",(select H2311 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2311"

        Sql = Sql & ",(select H2504 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2504"

        Sql = Sql & ",(select H2505 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2505"

        Sql = Sql & ",(select H2506 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2506"

        Sql = Sql & ",(select H2508 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2508"

        Sql = Sql & ",(select H2509 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H2509"

        ' The 3 and 4 runs select 501 to 505, 508 and 509, seven columns each. The 1 and 2 runs
        ' have nine each, adding 506 and a 311 column.
        Sql = Sql & ",(select H3501 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3501"

        Sql = Sql & ",(select H3502 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3502"

        Sql = Sql & ",(select H3503 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3503"

        Sql = Sql & ",(select H3504 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3504"

        Sql = Sql & ",(select H3505 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3505"

        Sql = Sql & ",(select H3508 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3508"

        Sql = Sql & ",(select H3509 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H3509"

        Sql = Sql & ",(select H4501 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4501"

        Sql = Sql & ",(select H4502 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4502"

        Sql = Sql & ",(select H4503 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4503"

        Sql = Sql & ",(select H4504 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4504"

        Sql = Sql & ",(select H4505 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4505"

        Sql = Sql & ",(select H4508 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4508"

        Sql = Sql & ",(select H4509 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H4509"

        ' H0151 closes the lookups; column order here does not affect the report, which reads
        ' columns by alias.
        Sql = Sql & ",(select H0151 from HENY092F12 where " _
            & " NENDO=tb1.NENDO " _
            & " and  TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as H0151"

        ' The era labels are constants repeated on every row. GetWareki receives the
        ' culture-formatted text of gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, spaces are stripped,
        ' and the result is quoted as a literal. For gﾈﾝﾄﾞ 2020/04/01 the dates passed are
        ' 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01.
        Sql = Sql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        Sql = Sql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        Sql = Sql & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        ' In the aliases, 02 and 01 mark two and one years back, the bare name marks the year
        ' itself and 1 marks the following year.
        Sql = Sql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        ' These names come from left joins, so an insurer with no master row is still listed, with
        ' NULL names.
        Sql = Sql & ", hm1.TNM as hm1_TNM"
        Sql = Sql & ", hm1.HNM as hm1_HNM"
        Sql = Sql & ", tm1.TNM as tm1_TNM"

        ' The printed insurer code uses oldhcd when it is above zero and hcd otherwise,
        ' zero-padded to three digits by 'FM000' with no leading sign space. For example, hcd 7
        ' with oldhcd 0 gives '007', and oldhcd 12 gives '012'. With no master row, both are NULL
        ' and so is the result.
        Sql = Sql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The status fields come from the 状況F row with DIV 'H' for the same year and insurer; the
        ' check time is turned into HH24:MI:SS text.
        Sql = Sql & ", jm1.印刷F as jm1_印刷F"
        Sql = Sql & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        Sql = Sql & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 are the GENGO rows whose SDATE to EDATE range contains, in turn, the
        ' year date or its substitute, gﾈﾝｹﾞﾂ, and stuki, as set up in the joins below.
        Sql = Sql & ", gm1.GENGO as gm1_GENGO"
        Sql = Sql & ", gm1.SDATE as gm1_SDATE"
        Sql = Sql & ", gm2.GENGO as gm2_GENGO"
        Sql = Sql & ", gm2.SDATE as gm2_SDATE"

        Sql = Sql & ", gm3.GENGO as gm3_GENGO"
        Sql = Sql & ", gm3.SDATE as gm3_SDATE"

        ' stuki steps back from gﾈﾝｹﾞﾂ by three months for insurer numbers 1 to 299, 0 and 999,
        ' and by two months otherwise. And binds tighter than Or, so the test reads (1 to 299) or
        ' 0 or 999. With gﾈﾝｹﾞﾂ 2020/06/01, insurer 150 or 999 gives 2020/03/01, and insurer 300
        ' gives 2020/04/01.
        Dim stuki As Date = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' stuki is emitted as culture-formatted date text for display, while the gm3 join below
        ' uses its yyyyMMdd form.
        Sql = Sql & ",'" & CStr(stuki) & "' as stuki"

        ' tb1 drives the query. The WHERE clause at the end keeps rows whose NENDO equals the
        ' culture-formatted text of gﾈﾝﾄﾞ and whose TCD equals the prefecture number, giving one
        ' row per HCD as long as every join matches at most once.
        Sql = Sql & " from HENYFINP12 as tb1"
        ' Because these are inner joins, an insurer appears only if all four tables hold a row
        ' with its NENDO, TCD and HCD; a row missing in any one of them removes the insurer from
        ' the report.
        Sql = Sql & " inner join HENYFINP22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        Sql = Sql & " inner join HENYFINP32 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        Sql = Sql & " inner join HENYFINP42 as tb4 on tb1.NENDO =  tb4.NENDO and tb1.TCD =  tb4.TCD and tb1.HCD =  tb4.HCD"

        ' Left joins keep every tb1 row; each of these lookups must match at most one row, or the
        ' tb1 row is repeated once per match.
        Sql = Sql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        Sql = Sql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV='H' sits in the ON clause rather than the WHERE, so insurers without such a status
        ' row keep their line, with NULL status fields.
        Sql = Sql & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' This is an exact date comparison: only a gﾈﾝﾄﾞ of 2019/01/01 takes this branch, and gm1
        ' is then looked up five months later, at 20190601, instead of at 20190101. Any other
        ' date, such as 2019/04/01, looks up its own era.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' The range test compares SDATE and EDATE with yyyyMMdd literals and includes both
            ' ends.
            Sql = Sql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' In the normal case, gm1 is the GENGO row whose range includes gﾈﾝﾄﾞ itself.
            Sql = Sql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 covers gﾈﾝｹﾞﾂ; for example, 2020/06/01 is tested as '20200601'.
        Sql = Sql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses the same stuki value emitted above, so the era returned for that month belongs
        ' to the very date shown.
        Sql = Sql & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        '共通WHERE
        Sql = Sql & "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'" _
            & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' Rows are ordered by tb1.hcd, the current code, even where the printed hm1_hcd comes from
        ' oldhcd, so printed codes need not appear in ascending order.
        Sql = Sql & " ORDER BY tb1.hcd "

        Sql = Sql & ";"

        Return Sql

    End Function

    '@(f)
    '
    '機能：MsgBox表示
    '
    '戻値：なし
    '
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' pMsg1 and pMsg2 are encoded for a single-quoted JavaScript string, so an apostrophe or
        ' line break in either cannot end the string.
        Dim Message As String = "<script language=javascript>"
        ' The VB string holds a literal backslash and n, which JavaScript reads inside the quoted
        ' string as a line break, so the alert shows pMsg1 and pMsg2 on separate lines.
        Message &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        ' The closing tag ends the script block; the method writes nothing else.
        Message &= "</script>"
        ' The script is written into the response stream as it stands. When called from Page_Load
        ' it comes before the page's rendered markup and runs as the browser parses it.
        Response.Write(Message)

    End Sub

End Class
