' Builds a PDF report for the year in gﾈﾝﾄﾞ and the code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and streams it straight
' to the browser in place of the page's own markup. Page_Load first requires the parameter
' structure held in session and copies its values into page fields. It then calls Sql_Select_Set,
' which reads those fields to build one SELECT over four tables joined on NENDO, TCD and HCD, plus
' lookups, master joins and computed literal columns. The first returned DataTable is bound to
' ReportViewer1 under the name DataSet1, rendered with the .rdlc file from the application root,
' written as application/pdf, and the request is ended. Any other failure is shown through JMsgBox
' as a browser alert, and the connection opened in the Try block is closed in Finally on every
' path that reaches it.
Imports Microsoft.Reporting.WebForms
Imports System.Threading
Imports System.Web
Imports System.Data
''' <summary>
''' On success the page emits none of its own markup: Page_Load replaces the response body with PDF
''' bytes and ends the request, so ReportViewer1 serves only as the host for its LocalReport
''' renderer.
''' </summary>
Public Class H081F印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These are page-level copies of the session parameters, filled at the start of each
    ''' Page_Load. Sql_Select_Set reads these fields and not the session, so the SQL can only be
    ''' built after Page_Load has assigned them; before that the Dates hold their default value and
    ''' the Integers hold zero.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' gﾈﾝﾄﾞ is used as a full Date in several places: as the NENDO filter value, as the base of
    ''' the four year-shifted literal columns, and as the GENGO match date for gm1. When it equals
    ''' 2019/01/01, that match date is shifted five months.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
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
    ''' Declared with an upper bound of 8, so the array has nine slots, indices 0 through 8, each
    ''' starting as Nothing.
    ''' </summary>
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Shared helper instance; Sql_Select_Set calls its GetWareki to produce the four year-shifted
    ''' text columns embedded in the SELECT list.
    ''' </summary>
    Dim cm As New ClsCommon

    '構造体の使用
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    ''' <summary>
    ''' There is no IsPostBack check, so every request, first load or postback, re-reads the
    ''' session, re-runs the query and re-renders the whole PDF.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'パラメーターチェック
        If Session("Param") Is Nothing Then
            ' Response.Redirect with a single argument ends the current request by raising
            ' ThreadAbortException, so when the session entry is missing none of the code below
            ' runs. The query string passes mode=timeout to the login page.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The session value is cast back to the structure type. Any other object stored under
            ' Param would raise InvalidCastException here, which happens outside the Try block and
            ' so is not turned into an alert.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        ' Sql_Select_Set reads these page fields, not pm, so these assignments must stay ahead of
        ' the call that builds the SQL.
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
        ' Concatenates a four-digit year of gﾈﾝﾄﾞ, the yyyyMM of gﾈﾝｹﾞﾂ, the prefecture number
        ' padded to at least two digits, the insurer number padded to at least three digits and
        ' gdiv padded to at least two digits. For example, gﾈﾝﾄﾞ 2020/04/01, gﾈﾝｹﾞﾂ 2020/06/01,
        ' 13, 5 and 1 give "2020"+"202006"+"13"+"005"+"01" = "20202020061300501", which is 17
        ' characters. Values wider than their pad width make the key longer, since d2 and d3 only
        ' set a minimum width.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        Dim cPATH As String
        ' MapPath of the application path plus a slash yields the physical root folder of the
        ' application, ending in a separator. Appending the .rdlc name therefore expects the
        ' report definition file to sit directly in that root folder.
        cPATH = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        '定義
        Dim objDbi As New OdbcDbIf                 'SQL
        ' The empty DataSet created here is replaced by the one ExecuteSql3 returns.
        Dim dsT As New DataSet("DataSet1")      'データセット
        ' The ReportDataSource is created before Try but only filled and attached inside it. Each
        ' request starts with a fresh one because Reset clears the viewer first.
        Dim rpds As New ReportDataSource        'データソース

        'SQL文の定義
        Dim strSql As String

        'SQL文の作成
        strSql = Sql_Select_Set()

        ' All database and response work is inside Try so that Finally can close the connection
        ' whatever happens. That includes the ThreadAbortException that Response.End raises after
        ' the PDF is written.
        Try
            ' Opens the connection named kokuho. If this call itself fails, the generic Catch
            ' shows the alert and Finally still calls Disconnect on the same object.
            objDbi.Connect("kokuho")
            ' Runs the complete statement built by Sql_Select_Set in one round trip. Only
            ' Tables(0) of the returned DataSet is used below, so the statement must yield its
            ' rows as the first table.
            dsT = objDbi.ExecuteSql3(strSql, -1)

            '帳票出演データセット/データソースの設定
            With ReportViewer1
                'レポート参照モード定義の開始
                .Reset()
                '帳票パスを設定
                .LocalReport.ReportPath = cPATH & "H081F印.rdlc"
                'データソースの設定（"DataSet1"=レポートにデータセットを作成したときに決まる、一意の名前）
                rpds.Name = "DataSet1"
                ' A query that matches no rows still binds an empty table, and the report is
                ' rendered with no data rows. A returned DataSet with no table at all makes
                ' Tables(0) throw, and the generic Catch turns that into an alert.
                rpds.Value = dsT.Tables(0)
                'データソースをレポートに設定
                .LocalReport.DataSources.Add(rpds)
                ' Rendering with format PDF builds the whole document in memory as one byte array.
                ' The Nothing arguments leave device settings at their defaults and discard the
                ' MIME type, encoding, file extension, stream ids and warnings that the call
                ' reports back.
                Dim ByteArray As Byte() = .LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                ' The content type is set before any bytes are written so the browser treats the
                ' body as PDF. No Content-Disposition header is added, so the document is served
                ' inline rather than as a named download.
                Response.ContentType = "Application/pdf"
                Response.BinaryWrite(ByteArray)
                ' Response.End ends the request by raising ThreadAbortException, which the first
                ' Catch below absorbs. It has to follow BinaryWrite so that nothing else is
                ' appended to the PDF bytes. Because it raises, the Dispose and Nothing lines
                ' after End With are not reached when the PDF is sent; Finally disconnects.
                Response.End()
            End With

            dsT.Dispose()
            rpds = Nothing
        Catch ex As ThreadAbortException
            '処理なし（Response.Endによって発生する例外をキャッチ）
        Catch ex As Exception
            ' Any other failure is reported as an alert titled Page_Load, written into the
            ' response. This covers connection, SQL, a missing table, a missing .rdlc and
            ' rendering errors. After the alert, Page_Load returns and the page continues its
            ' normal life cycle.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Disconnect runs after Response.End raises on success, after the alert is written on
            ' failure, and after a failed Connect. In each of these paths the connection is
            ' released before the request finishes.
            objDbi.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' SQL文
    ''' </summary>
    Private Function Sql_Select_Set() As String
        ' Appends fragments in a fixed order: the select list, FROM with three inner joins, left
        ' joins to the masters and the status table, three date-range joins to GENGO, then WHERE
        ' and ORDER BY. Every embedded value comes from the page fields set in Page_Load.
        Dim strSql As String = ""

        ' Each alias becomes a DataTable column name and therefore a field name the .rdlc binds
        ' to. Renaming or removing an alias needs the same change in the report, or rendering
        ' fails on the missing field.
        strSql = "select "
        ' tb1 contributes the key columns TCD, HCD and NENDO, followed by data columns in blocks
        ' of fifteen numbered 01 to 15 within each block.
        strSql += " tb1.TCD as tb1_TCD"
        strSql += ",tb1.HCD as tb1_HCD"
        strSql += ",tb1.NENDO as tb1_NENDO"
        strSql += ",tb1.H101101 as tb1_H101101"
        strSql += ",tb1.H101102 as tb1_H101102"
        strSql += ",tb1.H101103 as tb1_H101103"
        strSql += ",tb1.H101104 as tb1_H101104"
        strSql += ",tb1.H101105 as tb1_H101105"
        strSql += ",tb1.H101106 as tb1_H101106"
        strSql += ",tb1.H101107 as tb1_H101107"
        strSql += ",tb1.H101108 as tb1_H101108"
        strSql += ",tb1.H101109 as tb1_H101109"
        strSql += ",tb1.H101110 as tb1_H101110"
        strSql += ",tb1.H101111 as tb1_H101111"
        strSql += ",tb1.H101112 as tb1_H101112"
        strSql += ",tb1.H101113 as tb1_H101113"
        strSql += ",tb1.H101114 as tb1_H101114"
        strSql += ",tb1.H101115 as tb1_H101115"
        strSql += ",tb1.H101201 as tb1_H101201"
        strSql += ",tb1.H101202 as tb1_H101202"
        strSql += ",tb1.H101203 as tb1_H101203"
        strSql += ",tb1.H101204 as tb1_H101204"
        strSql += ",tb1.H101205 as tb1_H101205"
        strSql += ",tb1.H101206 as tb1_H101206"
        strSql += ",tb1.H101207 as tb1_H101207"
        strSql += ",tb1.H101208 as tb1_H101208"
        strSql += ",tb1.H101209 as tb1_H101209"
        strSql += ",tb1.H101210 as tb1_H101210"
        strSql += ",tb1.H101211 as tb1_H101211"
        strSql += ",tb1.H101212 as tb1_H101212"
        strSql += ",tb1.H101213 as tb1_H101213"
        strSql += ",tb1.H101214 as tb1_H101214"
        strSql += ",tb1.H101215 as tb1_H101215"
        strSql += ",tb1.H101301 as tb1_H101301"
        strSql += ",tb1.H101302 as tb1_H101302"
        strSql += ",tb1.H101303 as tb1_H101303"
        strSql += ",tb1.H101304 as tb1_H101304"
        strSql += ",tb1.H101305 as tb1_H101305"
        strSql += ",tb1.H101306 as tb1_H101306"
        strSql += ",tb1.H101307 as tb1_H101307"
        strSql += ",tb1.H101308 as tb1_H101308"
        strSql += ",tb1.H101309 as tb1_H101309"
        strSql += ",tb1.H101310 as tb1_H101310"
        strSql += ",tb1.H101311 as tb1_H101311"
        strSql += ",tb1.H101312 as tb1_H101312"
        strSql += ",tb1.H101313 as tb1_H101313"
        strSql += ",tb1.H101314 as tb1_H101314"
        strSql += ",tb1.H101315 as tb1_H101315"
        strSql += ",tb1.H101401 as tb1_H101401"
        strSql += ",tb1.H101402 as tb1_H101402"
        strSql += ",tb1.H101403 as tb1_H101403"
        strSql += ",tb1.H101404 as tb1_H101404"
        strSql += ",tb1.H101405 as tb1_H101405"
        strSql += ",tb1.H101406 as tb1_H101406"
        strSql += ",tb1.H101407 as tb1_H101407"
        strSql += ",tb1.H101408 as tb1_H101408"
        strSql += ",tb1.H101409 as tb1_H101409"
        strSql += ",tb1.H101410 as tb1_H101410"
        strSql += ",tb1.H101411 as tb1_H101411"
        strSql += ",tb1.H101412 as tb1_H101412"
        strSql += ",tb1.H101413 as tb1_H101413"
        strSql += ",tb1.H101414 as tb1_H101414"
        strSql += ",tb1.H101415 as tb1_H101415"
        strSql += ",tb1.H101501 as tb1_H101501"
        strSql += ",tb1.H101502 as tb1_H101502"
        strSql += ",tb1.H101503 as tb1_H101503"
        strSql += ",tb1.H101504 as tb1_H101504"
        strSql += ",tb1.H101505 as tb1_H101505"
        strSql += ",tb1.H101506 as tb1_H101506"
        strSql += ",tb1.H101507 as tb1_H101507"
        strSql += ",tb1.H101508 as tb1_H101508"
        strSql += ",tb1.H101509 as tb1_H101509"
        strSql += ",tb1.H101510 as tb1_H101510"
        strSql += ",tb1.H101511 as tb1_H101511"
        strSql += ",tb1.H101512 as tb1_H101512"
        strSql += ",tb1.H101513 as tb1_H101513"
        strSql += ",tb1.H101514 as tb1_H101514"
        strSql += ",tb1.H101515 as tb1_H101515"
        ' tb1 and tb2 both select an H…016xx block and an H…161xx block (here H1016xx and
        ' H1161xx). tb3 and tb4 have neither, going straight from the …015xx block to the …017xx
        ' block.
        strSql += ",tb1.H101601 as tb1_H101601"
        strSql += ",tb1.H101602 as tb1_H101602"
        strSql += ",tb1.H101603 as tb1_H101603"
        strSql += ",tb1.H101604 as tb1_H101604"
        strSql += ",tb1.H101605 as tb1_H101605"
        strSql += ",tb1.H101606 as tb1_H101606"
        strSql += ",tb1.H101607 as tb1_H101607"
        strSql += ",tb1.H101608 as tb1_H101608"
        strSql += ",tb1.H101609 as tb1_H101609"
        strSql += ",tb1.H101610 as tb1_H101610"
        strSql += ",tb1.H101611 as tb1_H101611"
        strSql += ",tb1.H101612 as tb1_H101612"
        strSql += ",tb1.H101613 as tb1_H101613"
        strSql += ",tb1.H101614 as tb1_H101614"
        strSql += ",tb1.H101615 as tb1_H101615"
        strSql += ",tb1.H101701 as tb1_H101701"
        strSql += ",tb1.H101702 as tb1_H101702"
        strSql += ",tb1.H101703 as tb1_H101703"
        strSql += ",tb1.H101704 as tb1_H101704"
        strSql += ",tb1.H101705 as tb1_H101705"
        strSql += ",tb1.H101706 as tb1_H101706"
        strSql += ",tb1.H101707 as tb1_H101707"
        strSql += ",tb1.H101708 as tb1_H101708"
        strSql += ",tb1.H101709 as tb1_H101709"
        strSql += ",tb1.H101710 as tb1_H101710"
        strSql += ",tb1.H101711 as tb1_H101711"
        strSql += ",tb1.H101712 as tb1_H101712"
        strSql += ",tb1.H101713 as tb1_H101713"
        strSql += ",tb1.H101714 as tb1_H101714"
        strSql += ",tb1.H101715 as tb1_H101715"
        strSql += ",tb1.H101801 as tb1_H101801"
        strSql += ",tb1.H101802 as tb1_H101802"
        strSql += ",tb1.H101803 as tb1_H101803"
        strSql += ",tb1.H101804 as tb1_H101804"
        strSql += ",tb1.H101805 as tb1_H101805"
        strSql += ",tb1.H101806 as tb1_H101806"
        strSql += ",tb1.H101807 as tb1_H101807"
        strSql += ",tb1.H101808 as tb1_H101808"
        strSql += ",tb1.H101809 as tb1_H101809"
        strSql += ",tb1.H101810 as tb1_H101810"
        strSql += ",tb1.H101811 as tb1_H101811"
        strSql += ",tb1.H101812 as tb1_H101812"
        strSql += ",tb1.H101813 as tb1_H101813"
        strSql += ",tb1.H101814 as tb1_H101814"
        strSql += ",tb1.H101815 as tb1_H101815"
        ' The H1161xx block sits between the H1018xx and H1010xx blocks. Position in the select
        ' list does not matter to the report, which binds fields by name.
        strSql += ",tb1.H116101 as tb1_H116101"
        strSql += ",tb1.H116102 as tb1_H116102"
        strSql += ",tb1.H116103 as tb1_H116103"
        strSql += ",tb1.H116104 as tb1_H116104"
        strSql += ",tb1.H116105 as tb1_H116105"
        strSql += ",tb1.H116106 as tb1_H116106"
        strSql += ",tb1.H116107 as tb1_H116107"
        strSql += ",tb1.H116108 as tb1_H116108"
        strSql += ",tb1.H116109 as tb1_H116109"
        strSql += ",tb1.H116110 as tb1_H116110"
        strSql += ",tb1.H116111 as tb1_H116111"
        strSql += ",tb1.H116112 as tb1_H116112"
        strSql += ",tb1.H116113 as tb1_H116113"
        strSql += ",tb1.H116114 as tb1_H116114"
        strSql += ",tb1.H116115 as tb1_H116115"
        strSql += ",tb1.H101001 as tb1_H101001"
        strSql += ",tb1.H101002 as tb1_H101002"
        strSql += ",tb1.H101003 as tb1_H101003"
        strSql += ",tb1.H101004 as tb1_H101004"
        strSql += ",tb1.H101005 as tb1_H101005"
        strSql += ",tb1.H101006 as tb1_H101006"
        strSql += ",tb1.H101007 as tb1_H101007"
        strSql += ",tb1.H101008 as tb1_H101008"
        strSql += ",tb1.H101009 as tb1_H101009"
        strSql += ",tb1.H101010 as tb1_H101010"
        strSql += ",tb1.H101011 as tb1_H101011"
        strSql += ",tb1.H101012 as tb1_H101012"
        strSql += ",tb1.H101013 as tb1_H101013"
        strSql += ",tb1.H101014 as tb1_H101014"
        strSql += ",tb1.H101015 as tb1_H101015"
        strSql += ",tb1.H101901 as tb1_H101901"
        strSql += ",tb1.H101902 as tb1_H101902"
        strSql += ",tb1.H101903 as tb1_H101903"
        strSql += ",tb1.H101904 as tb1_H101904"
        strSql += ",tb1.H101905 as tb1_H101905"
        strSql += ",tb1.H101906 as tb1_H101906"
        strSql += ",tb1.H101907 as tb1_H101907"
        strSql += ",tb1.H101908 as tb1_H101908"
        strSql += ",tb1.H101909 as tb1_H101909"
        strSql += ",tb1.H101910 as tb1_H101910"
        strSql += ",tb1.H101911 as tb1_H101911"
        strSql += ",tb1.H101912 as tb1_H101912"
        strSql += ",tb1.H101913 as tb1_H101913"
        strSql += ",tb1.H101914 as tb1_H101914"
        strSql += ",tb1.H101915 as tb1_H101915"
        ' tb2 columns come from HENYFINP22, matched to each tb1 row on NENDO, TCD and HCD. Its
        ' eleven blocks mirror tb1's, with 2 in place of the leading 1.
        strSql += ",tb2.H201101 as tb2_H201101"
        strSql += ",tb2.H201102 as tb2_H201102"
        strSql += ",tb2.H201103 as tb2_H201103"
        strSql += ",tb2.H201104 as tb2_H201104"
        strSql += ",tb2.H201105 as tb2_H201105"
        strSql += ",tb2.H201106 as tb2_H201106"
        strSql += ",tb2.H201107 as tb2_H201107"
        strSql += ",tb2.H201108 as tb2_H201108"
        strSql += ",tb2.H201109 as tb2_H201109"
        strSql += ",tb2.H201110 as tb2_H201110"
        strSql += ",tb2.H201111 as tb2_H201111"
        strSql += ",tb2.H201112 as tb2_H201112"
        strSql += ",tb2.H201113 as tb2_H201113"
        strSql += ",tb2.H201114 as tb2_H201114"
        strSql += ",tb2.H201115 as tb2_H201115"
        strSql += ",tb2.H201201 as tb2_H201201"
        strSql += ",tb2.H201202 as tb2_H201202"
        strSql += ",tb2.H201203 as tb2_H201203"
        strSql += ",tb2.H201204 as tb2_H201204"
        strSql += ",tb2.H201205 as tb2_H201205"
        strSql += ",tb2.H201206 as tb2_H201206"
        strSql += ",tb2.H201207 as tb2_H201207"
        strSql += ",tb2.H201208 as tb2_H201208"
        strSql += ",tb2.H201209 as tb2_H201209"
        strSql += ",tb2.H201210 as tb2_H201210"
        strSql += ",tb2.H201211 as tb2_H201211"
        strSql += ",tb2.H201212 as tb2_H201212"
        strSql += ",tb2.H201213 as tb2_H201213"
        strSql += ",tb2.H201214 as tb2_H201214"
        strSql += ",tb2.H201215 as tb2_H201215"
        strSql += ",tb2.H201301 as tb2_H201301"
        strSql += ",tb2.H201302 as tb2_H201302"
        strSql += ",tb2.H201303 as tb2_H201303"
        strSql += ",tb2.H201304 as tb2_H201304"
        strSql += ",tb2.H201305 as tb2_H201305"
        strSql += ",tb2.H201306 as tb2_H201306"
        strSql += ",tb2.H201307 as tb2_H201307"
        strSql += ",tb2.H201308 as tb2_H201308"
        strSql += ",tb2.H201309 as tb2_H201309"
        strSql += ",tb2.H201310 as tb2_H201310"
        strSql += ",tb2.H201311 as tb2_H201311"
        strSql += ",tb2.H201312 as tb2_H201312"
        strSql += ",tb2.H201313 as tb2_H201313"
        strSql += ",tb2.H201314 as tb2_H201314"
        strSql += ",tb2.H201315 as tb2_H201315"
        strSql += ",tb2.H201401 as tb2_H201401"
        strSql += ",tb2.H201402 as tb2_H201402"
        strSql += ",tb2.H201403 as tb2_H201403"
        strSql += ",tb2.H201404 as tb2_H201404"
        strSql += ",tb2.H201405 as tb2_H201405"
        strSql += ",tb2.H201406 as tb2_H201406"
        strSql += ",tb2.H201407 as tb2_H201407"
        strSql += ",tb2.H201408 as tb2_H201408"
        strSql += ",tb2.H201409 as tb2_H201409"
        strSql += ",tb2.H201410 as tb2_H201410"
        strSql += ",tb2.H201411 as tb2_H201411"
        strSql += ",tb2.H201412 as tb2_H201412"
        strSql += ",tb2.H201413 as tb2_H201413"
        strSql += ",tb2.H201414 as tb2_H201414"
        strSql += ",tb2.H201415 as tb2_H201415"
        strSql += ",tb2.H201501 as tb2_H201501"
        strSql += ",tb2.H201502 as tb2_H201502"
        strSql += ",tb2.H201503 as tb2_H201503"
        strSql += ",tb2.H201504 as tb2_H201504"
        strSql += ",tb2.H201505 as tb2_H201505"
        strSql += ",tb2.H201506 as tb2_H201506"
        strSql += ",tb2.H201507 as tb2_H201507"
        strSql += ",tb2.H201508 as tb2_H201508"
        strSql += ",tb2.H201509 as tb2_H201509"
        strSql += ",tb2.H201510 as tb2_H201510"
        strSql += ",tb2.H201511 as tb2_H201511"
        strSql += ",tb2.H201512 as tb2_H201512"
        strSql += ",tb2.H201513 as tb2_H201513"
        strSql += ",tb2.H201514 as tb2_H201514"
        strSql += ",tb2.H201515 as tb2_H201515"
        strSql += ",tb2.H201601 as tb2_H201601"
        strSql += ",tb2.H201602 as tb2_H201602"
        strSql += ",tb2.H201603 as tb2_H201603"
        strSql += ",tb2.H201604 as tb2_H201604"
        strSql += ",tb2.H201605 as tb2_H201605"
        strSql += ",tb2.H201606 as tb2_H201606"
        strSql += ",tb2.H201607 as tb2_H201607"
        strSql += ",tb2.H201608 as tb2_H201608"
        strSql += ",tb2.H201609 as tb2_H201609"
        strSql += ",tb2.H201610 as tb2_H201610"
        strSql += ",tb2.H201611 as tb2_H201611"
        strSql += ",tb2.H201612 as tb2_H201612"
        strSql += ",tb2.H201613 as tb2_H201613"
        strSql += ",tb2.H201614 as tb2_H201614"
        strSql += ",tb2.H201615 as tb2_H201615"
        strSql += ",tb2.H201701 as tb2_H201701"
        strSql += ",tb2.H201702 as tb2_H201702"
        strSql += ",tb2.H201703 as tb2_H201703"
        strSql += ",tb2.H201704 as tb2_H201704"
        strSql += ",tb2.H201705 as tb2_H201705"
        strSql += ",tb2.H201706 as tb2_H201706"
        strSql += ",tb2.H201707 as tb2_H201707"
        strSql += ",tb2.H201708 as tb2_H201708"
        strSql += ",tb2.H201709 as tb2_H201709"
        strSql += ",tb2.H201710 as tb2_H201710"
        strSql += ",tb2.H201711 as tb2_H201711"
        strSql += ",tb2.H201712 as tb2_H201712"
        strSql += ",tb2.H201713 as tb2_H201713"
        strSql += ",tb2.H201714 as tb2_H201714"
        strSql += ",tb2.H201715 as tb2_H201715"
        strSql += ",tb2.H201801 as tb2_H201801"
        strSql += ",tb2.H201802 as tb2_H201802"
        strSql += ",tb2.H201803 as tb2_H201803"
        strSql += ",tb2.H201804 as tb2_H201804"
        strSql += ",tb2.H201805 as tb2_H201805"
        strSql += ",tb2.H201806 as tb2_H201806"
        strSql += ",tb2.H201807 as tb2_H201807"
        strSql += ",tb2.H201808 as tb2_H201808"
        strSql += ",tb2.H201809 as tb2_H201809"
        strSql += ",tb2.H201810 as tb2_H201810"
        strSql += ",tb2.H201811 as tb2_H201811"
        strSql += ",tb2.H201812 as tb2_H201812"
        strSql += ",tb2.H201813 as tb2_H201813"
        strSql += ",tb2.H201814 as tb2_H201814"
        strSql += ",tb2.H201815 as tb2_H201815"
        strSql += ",tb2.H216101 as tb2_H216101"
        strSql += ",tb2.H216102 as tb2_H216102"
        strSql += ",tb2.H216103 as tb2_H216103"
        strSql += ",tb2.H216104 as tb2_H216104"
        strSql += ",tb2.H216105 as tb2_H216105"
        strSql += ",tb2.H216106 as tb2_H216106"
        strSql += ",tb2.H216107 as tb2_H216107"
        strSql += ",tb2.H216108 as tb2_H216108"
        strSql += ",tb2.H216109 as tb2_H216109"
        strSql += ",tb2.H216110 as tb2_H216110"
        strSql += ",tb2.H216111 as tb2_H216111"
        strSql += ",tb2.H216112 as tb2_H216112"
        strSql += ",tb2.H216113 as tb2_H216113"
        strSql += ",tb2.H216114 as tb2_H216114"
        strSql += ",tb2.H216115 as tb2_H216115"
        strSql += ",tb2.H201001 as tb2_H201001"
        strSql += ",tb2.H201002 as tb2_H201002"
        strSql += ",tb2.H201003 as tb2_H201003"
        strSql += ",tb2.H201004 as tb2_H201004"
        strSql += ",tb2.H201005 as tb2_H201005"
        strSql += ",tb2.H201006 as tb2_H201006"
        strSql += ",tb2.H201007 as tb2_H201007"
        strSql += ",tb2.H201008 as tb2_H201008"
        strSql += ",tb2.H201009 as tb2_H201009"
        strSql += ",tb2.H201010 as tb2_H201010"
        strSql += ",tb2.H201011 as tb2_H201011"
        strSql += ",tb2.H201012 as tb2_H201012"
        strSql += ",tb2.H201013 as tb2_H201013"
        strSql += ",tb2.H201014 as tb2_H201014"
        strSql += ",tb2.H201015 as tb2_H201015"
        strSql += ",tb2.H201901 as tb2_H201901"
        strSql += ",tb2.H201902 as tb2_H201902"
        strSql += ",tb2.H201903 as tb2_H201903"
        strSql += ",tb2.H201904 as tb2_H201904"
        strSql += ",tb2.H201905 as tb2_H201905"
        strSql += ",tb2.H201906 as tb2_H201906"
        strSql += ",tb2.H201907 as tb2_H201907"
        strSql += ",tb2.H201908 as tb2_H201908"
        strSql += ",tb2.H201909 as tb2_H201909"
        strSql += ",tb2.H201910 as tb2_H201910"
        strSql += ",tb2.H201911 as tb2_H201911"
        strSql += ",tb2.H201912 as tb2_H201912"
        strSql += ",tb2.H201913 as tb2_H201913"
        strSql += ",tb2.H201914 as tb2_H201914"
        strSql += ",tb2.H201915 as tb2_H201915"
        ' tb3 has nine blocks of fifteen columns, with no H3016xx and no H3161xx block.
        strSql += ",tb3.H301101 as tb3_H301101"
        strSql += ",tb3.H301102 as tb3_H301102"
        strSql += ",tb3.H301103 as tb3_H301103"
        strSql += ",tb3.H301104 as tb3_H301104"
        strSql += ",tb3.H301105 as tb3_H301105"
        strSql += ",tb3.H301106 as tb3_H301106"
        strSql += ",tb3.H301107 as tb3_H301107"
        strSql += ",tb3.H301108 as tb3_H301108"
        strSql += ",tb3.H301109 as tb3_H301109"
        strSql += ",tb3.H301110 as tb3_H301110"
        strSql += ",tb3.H301111 as tb3_H301111"
        strSql += ",tb3.H301112 as tb3_H301112"
        strSql += ",tb3.H301113 as tb3_H301113"
        strSql += ",tb3.H301114 as tb3_H301114"
        strSql += ",tb3.H301115 as tb3_H301115"
        strSql += ",tb3.H301201 as tb3_H301201"
        strSql += ",tb3.H301202 as tb3_H301202"
        strSql += ",tb3.H301203 as tb3_H301203"
        strSql += ",tb3.H301204 as tb3_H301204"
        strSql += ",tb3.H301205 as tb3_H301205"
        strSql += ",tb3.H301206 as tb3_H301206"
        strSql += ",tb3.H301207 as tb3_H301207"
        strSql += ",tb3.H301208 as tb3_H301208"
        strSql += ",tb3.H301209 as tb3_H301209"
        strSql += ",tb3.H301210 as tb3_H301210"
        strSql += ",tb3.H301211 as tb3_H301211"
        strSql += ",tb3.H301212 as tb3_H301212"
        strSql += ",tb3.H301213 as tb3_H301213"
        strSql += ",tb3.H301214 as tb3_H301214"
        strSql += ",tb3.H301215 as tb3_H301215"
        strSql += ",tb3.H301301 as tb3_H301301"
        strSql += ",tb3.H301302 as tb3_H301302"
        strSql += ",tb3.H301303 as tb3_H301303"
        strSql += ",tb3.H301304 as tb3_H301304"
        strSql += ",tb3.H301305 as tb3_H301305"
        strSql += ",tb3.H301306 as tb3_H301306"
        strSql += ",tb3.H301307 as tb3_H301307"
        strSql += ",tb3.H301308 as tb3_H301308"
        strSql += ",tb3.H301309 as tb3_H301309"
        strSql += ",tb3.H301310 as tb3_H301310"
        strSql += ",tb3.H301311 as tb3_H301311"
        strSql += ",tb3.H301312 as tb3_H301312"
        strSql += ",tb3.H301313 as tb3_H301313"
        strSql += ",tb3.H301314 as tb3_H301314"
        strSql += ",tb3.H301315 as tb3_H301315"
        strSql += ",tb3.H301401 as tb3_H301401"
        strSql += ",tb3.H301402 as tb3_H301402"
        strSql += ",tb3.H301403 as tb3_H301403"
        strSql += ",tb3.H301404 as tb3_H301404"
        strSql += ",tb3.H301405 as tb3_H301405"
        strSql += ",tb3.H301406 as tb3_H301406"
        strSql += ",tb3.H301407 as tb3_H301407"
        strSql += ",tb3.H301408 as tb3_H301408"
        strSql += ",tb3.H301409 as tb3_H301409"
        strSql += ",tb3.H301410 as tb3_H301410"
        strSql += ",tb3.H301411 as tb3_H301411"
        strSql += ",tb3.H301412 as tb3_H301412"
        strSql += ",tb3.H301413 as tb3_H301413"
        strSql += ",tb3.H301414 as tb3_H301414"
        strSql += ",tb3.H301415 as tb3_H301415"
        strSql += ",tb3.H301501 as tb3_H301501"
        strSql += ",tb3.H301502 as tb3_H301502"
        strSql += ",tb3.H301503 as tb3_H301503"
        strSql += ",tb3.H301504 as tb3_H301504"
        strSql += ",tb3.H301505 as tb3_H301505"
        strSql += ",tb3.H301506 as tb3_H301506"
        strSql += ",tb3.H301507 as tb3_H301507"
        strSql += ",tb3.H301508 as tb3_H301508"
        strSql += ",tb3.H301509 as tb3_H301509"
        strSql += ",tb3.H301510 as tb3_H301510"
        strSql += ",tb3.H301511 as tb3_H301511"
        strSql += ",tb3.H301512 as tb3_H301512"
        strSql += ",tb3.H301513 as tb3_H301513"
        strSql += ",tb3.H301514 as tb3_H301514"
        strSql += ",tb3.H301515 as tb3_H301515"
        strSql += ",tb3.H301701 as tb3_H301701"
        strSql += ",tb3.H301702 as tb3_H301702"
        strSql += ",tb3.H301703 as tb3_H301703"
        strSql += ",tb3.H301704 as tb3_H301704"
        strSql += ",tb3.H301705 as tb3_H301705"
        strSql += ",tb3.H301706 as tb3_H301706"
        strSql += ",tb3.H301707 as tb3_H301707"
        strSql += ",tb3.H301708 as tb3_H301708"
        strSql += ",tb3.H301709 as tb3_H301709"
        strSql += ",tb3.H301710 as tb3_H301710"
        strSql += ",tb3.H301711 as tb3_H301711"
        strSql += ",tb3.H301712 as tb3_H301712"
        strSql += ",tb3.H301713 as tb3_H301713"
        strSql += ",tb3.H301714 as tb3_H301714"
        strSql += ",tb3.H301715 as tb3_H301715"
        strSql += ",tb3.H301801 as tb3_H301801"
        strSql += ",tb3.H301802 as tb3_H301802"
        strSql += ",tb3.H301803 as tb3_H301803"
        strSql += ",tb3.H301804 as tb3_H301804"
        strSql += ",tb3.H301805 as tb3_H301805"
        strSql += ",tb3.H301806 as tb3_H301806"
        strSql += ",tb3.H301807 as tb3_H301807"
        strSql += ",tb3.H301808 as tb3_H301808"
        strSql += ",tb3.H301809 as tb3_H301809"
        strSql += ",tb3.H301810 as tb3_H301810"
        strSql += ",tb3.H301811 as tb3_H301811"
        strSql += ",tb3.H301812 as tb3_H301812"
        strSql += ",tb3.H301813 as tb3_H301813"
        strSql += ",tb3.H301814 as tb3_H301814"
        strSql += ",tb3.H301815 as tb3_H301815"
        strSql += ",tb3.H301001 as tb3_H301001"
        strSql += ",tb3.H301002 as tb3_H301002"
        strSql += ",tb3.H301003 as tb3_H301003"
        strSql += ",tb3.H301004 as tb3_H301004"
        strSql += ",tb3.H301005 as tb3_H301005"
        strSql += ",tb3.H301006 as tb3_H301006"
        strSql += ",tb3.H301007 as tb3_H301007"
        strSql += ",tb3.H301008 as tb3_H301008"
        strSql += ",tb3.H301009 as tb3_H301009"
        strSql += ",tb3.H301010 as tb3_H301010"
        strSql += ",tb3.H301011 as tb3_H301011"
        strSql += ",tb3.H301012 as tb3_H301012"
        strSql += ",tb3.H301013 as tb3_H301013"
        strSql += ",tb3.H301014 as tb3_H301014"
        strSql += ",tb3.H301015 as tb3_H301015"
        strSql += ",tb3.H301901 as tb3_H301901"
        strSql += ",tb3.H301902 as tb3_H301902"
        strSql += ",tb3.H301903 as tb3_H301903"
        strSql += ",tb3.H301904 as tb3_H301904"
        strSql += ",tb3.H301905 as tb3_H301905"
        strSql += ",tb3.H301906 as tb3_H301906"
        strSql += ",tb3.H301907 as tb3_H301907"
        strSql += ",tb3.H301908 as tb3_H301908"
        strSql += ",tb3.H301909 as tb3_H301909"
        strSql += ",tb3.H301910 as tb3_H301910"
        strSql += ",tb3.H301911 as tb3_H301911"
        strSql += ",tb3.H301912 as tb3_H301912"
        strSql += ",tb3.H301913 as tb3_H301913"
        strSql += ",tb3.H301914 as tb3_H301914"
        strSql += ",tb3.H301915 as tb3_H301915"
        ' tb4 follows the same nine-block layout as tb3, with H401 in place of H301.
        strSql += ",tb4.H401101 as tb4_H401101"
        strSql += ",tb4.H401102 as tb4_H401102"
        strSql += ",tb4.H401103 as tb4_H401103"
        strSql += ",tb4.H401104 as tb4_H401104"
        strSql += ",tb4.H401105 as tb4_H401105"
        strSql += ",tb4.H401106 as tb4_H401106"
        strSql += ",tb4.H401107 as tb4_H401107"
        strSql += ",tb4.H401108 as tb4_H401108"
        strSql += ",tb4.H401109 as tb4_H401109"
        strSql += ",tb4.H401110 as tb4_H401110"
        strSql += ",tb4.H401111 as tb4_H401111"
        strSql += ",tb4.H401112 as tb4_H401112"
        strSql += ",tb4.H401113 as tb4_H401113"
        strSql += ",tb4.H401114 as tb4_H401114"
        strSql += ",tb4.H401115 as tb4_H401115"
        strSql += ",tb4.H401201 as tb4_H401201"
        strSql += ",tb4.H401202 as tb4_H401202"
        strSql += ",tb4.H401203 as tb4_H401203"
        strSql += ",tb4.H401204 as tb4_H401204"
        strSql += ",tb4.H401205 as tb4_H401205"
        strSql += ",tb4.H401206 as tb4_H401206"
        strSql += ",tb4.H401207 as tb4_H401207"
        strSql += ",tb4.H401208 as tb4_H401208"
        strSql += ",tb4.H401209 as tb4_H401209"
        strSql += ",tb4.H401210 as tb4_H401210"
        strSql += ",tb4.H401211 as tb4_H401211"
        strSql += ",tb4.H401212 as tb4_H401212"
        strSql += ",tb4.H401213 as tb4_H401213"
        strSql += ",tb4.H401214 as tb4_H401214"
        strSql += ",tb4.H401215 as tb4_H401215"
        strSql += ",tb4.H401301 as tb4_H401301"
        strSql += ",tb4.H401302 as tb4_H401302"
        strSql += ",tb4.H401303 as tb4_H401303"
        strSql += ",tb4.H401304 as tb4_H401304"
        strSql += ",tb4.H401305 as tb4_H401305"
        strSql += ",tb4.H401306 as tb4_H401306"
        strSql += ",tb4.H401307 as tb4_H401307"
        strSql += ",tb4.H401308 as tb4_H401308"
        strSql += ",tb4.H401309 as tb4_H401309"
        strSql += ",tb4.H401310 as tb4_H401310"
        strSql += ",tb4.H401311 as tb4_H401311"
        strSql += ",tb4.H401312 as tb4_H401312"
        strSql += ",tb4.H401313 as tb4_H401313"
        strSql += ",tb4.H401314 as tb4_H401314"
        strSql += ",tb4.H401315 as tb4_H401315"
        strSql += ",tb4.H401401 as tb4_H401401"
        strSql += ",tb4.H401402 as tb4_H401402"
        strSql += ",tb4.H401403 as tb4_H401403"
        strSql += ",tb4.H401404 as tb4_H401404"
        strSql += ",tb4.H401405 as tb4_H401405"
        strSql += ",tb4.H401406 as tb4_H401406"
        strSql += ",tb4.H401407 as tb4_H401407"
        strSql += ",tb4.H401408 as tb4_H401408"
        strSql += ",tb4.H401409 as tb4_H401409"
        strSql += ",tb4.H401410 as tb4_H401410"
        strSql += ",tb4.H401411 as tb4_H401411"
        strSql += ",tb4.H401412 as tb4_H401412"
        strSql += ",tb4.H401413 as tb4_H401413"
        strSql += ",tb4.H401414 as tb4_H401414"
        strSql += ",tb4.H401415 as tb4_H401415"
        strSql += ",tb4.H401501 as tb4_H401501"
        strSql += ",tb4.H401502 as tb4_H401502"
        strSql += ",tb4.H401503 as tb4_H401503"
        strSql += ",tb4.H401504 as tb4_H401504"
        strSql += ",tb4.H401505 as tb4_H401505"
        strSql += ",tb4.H401506 as tb4_H401506"
        strSql += ",tb4.H401507 as tb4_H401507"
        strSql += ",tb4.H401508 as tb4_H401508"
        strSql += ",tb4.H401509 as tb4_H401509"
        strSql += ",tb4.H401510 as tb4_H401510"
        strSql += ",tb4.H401511 as tb4_H401511"
        strSql += ",tb4.H401512 as tb4_H401512"
        strSql += ",tb4.H401513 as tb4_H401513"
        strSql += ",tb4.H401514 as tb4_H401514"
        strSql += ",tb4.H401515 as tb4_H401515"
        strSql += ",tb4.H401701 as tb4_H401701"
        strSql += ",tb4.H401702 as tb4_H401702"
        strSql += ",tb4.H401703 as tb4_H401703"
        strSql += ",tb4.H401704 as tb4_H401704"
        strSql += ",tb4.H401705 as tb4_H401705"
        strSql += ",tb4.H401706 as tb4_H401706"
        strSql += ",tb4.H401707 as tb4_H401707"
        strSql += ",tb4.H401708 as tb4_H401708"
        strSql += ",tb4.H401709 as tb4_H401709"
        strSql += ",tb4.H401710 as tb4_H401710"
        strSql += ",tb4.H401711 as tb4_H401711"
        strSql += ",tb4.H401712 as tb4_H401712"
        strSql += ",tb4.H401713 as tb4_H401713"
        strSql += ",tb4.H401714 as tb4_H401714"
        strSql += ",tb4.H401715 as tb4_H401715"
        strSql += ",tb4.H401801 as tb4_H401801"
        strSql += ",tb4.H401802 as tb4_H401802"
        strSql += ",tb4.H401803 as tb4_H401803"
        strSql += ",tb4.H401804 as tb4_H401804"
        strSql += ",tb4.H401805 as tb4_H401805"
        strSql += ",tb4.H401806 as tb4_H401806"
        strSql += ",tb4.H401807 as tb4_H401807"
        strSql += ",tb4.H401808 as tb4_H401808"
        strSql += ",tb4.H401809 as tb4_H401809"
        strSql += ",tb4.H401810 as tb4_H401810"
        strSql += ",tb4.H401811 as tb4_H401811"
        strSql += ",tb4.H401812 as tb4_H401812"
        strSql += ",tb4.H401813 as tb4_H401813"
        strSql += ",tb4.H401814 as tb4_H401814"
        strSql += ",tb4.H401815 as tb4_H401815"
        strSql += ",tb4.H401001 as tb4_H401001"
        strSql += ",tb4.H401002 as tb4_H401002"
        strSql += ",tb4.H401003 as tb4_H401003"
        strSql += ",tb4.H401004 as tb4_H401004"
        strSql += ",tb4.H401005 as tb4_H401005"
        strSql += ",tb4.H401006 as tb4_H401006"
        strSql += ",tb4.H401007 as tb4_H401007"
        strSql += ",tb4.H401008 as tb4_H401008"
        strSql += ",tb4.H401009 as tb4_H401009"
        strSql += ",tb4.H401010 as tb4_H401010"
        strSql += ",tb4.H401011 as tb4_H401011"
        strSql += ",tb4.H401012 as tb4_H401012"
        strSql += ",tb4.H401013 as tb4_H401013"
        strSql += ",tb4.H401014 as tb4_H401014"
        strSql += ",tb4.H401015 as tb4_H401015"
        strSql += ",tb4.H401901 as tb4_H401901"
        strSql += ",tb4.H401902 as tb4_H401902"
        strSql += ",tb4.H401903 as tb4_H401903"
        strSql += ",tb4.H401904 as tb4_H401904"
        strSql += ",tb4.H401905 as tb4_H401905"
        strSql += ",tb4.H401906 as tb4_H401906"
        strSql += ",tb4.H401907 as tb4_H401907"
        strSql += ",tb4.H401908 as tb4_H401908"
        strSql += ",tb4.H401909 as tb4_H401909"
        strSql += ",tb4.H401910 as tb4_H401910"
        strSql += ",tb4.H401911 as tb4_H401911"
        strSql += ",tb4.H401912 as tb4_H401912"
        strSql += ",tb4.H401913 as tb4_H401913"
        strSql += ",tb4.H401914 as tb4_H401914"
        strSql += ",tb4.H401915 as tb4_H401915"
        ' Each scalar subquery fetches one column from HENY09F12 for the same NENDO, TCD and HCD
        ' as the tb1 row. No matching row gives NULL. More than one matching row makes the
        ' database reject the statement at run time, so HENY09F12 must hold at most one row per
        ' key for the report to work. The aliases are bare column names without a table prefix.
        strSql += ",(select H1501 from HENY09F12 where " & _
                                         " NENDO=tb1.NENDO " & _
                                         " and  TCD=tb1.TCD " & _
                                         " and  HCD=tb1.HCD" & _
                    ") as H1501"
        strSql += ",(select H1502 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1502"
        strSql += ",(select H1503 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1503"
        ' H1311 sits among the H15xx columns, between H1503 and H1504, and H2311 sits in the same
        ' place in the H25xx group. No H3311 or H4311 column is selected.
        strSql += ",(select H1311 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1311"
        strSql += ",(select H1504 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1504"
        strSql += ",(select H1505 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1505"
        strSql += ",(select H1506 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1506"
        ' No …507 column is selected in any group; every group jumps from …506 or …505 straight to
        ' …508.
        strSql += ",(select H1508 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1508"
        strSql += ",(select H1509 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H1509"
        strSql += ",(select H2501 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2501"
        strSql += ",(select H2502 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2502"
        strSql += ",(select H2503 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2503"
        strSql += ",(select H2311 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2311"
        strSql += ",(select H2504 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                    ") as H2504"
        strSql += ",(select H2505 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2505"
        strSql += ",(select H2506 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2506"
        strSql += ",(select H2508 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2508"
        strSql += ",(select H2509 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H2509"
        ' The H35xx group has seven columns (3501 to 3505, 3508, 3509), as does the H45xx group
        ' below. The H15xx and H25xx groups have nine each, because they also include …506 and
        ' …311.
        strSql += ",(select H3501 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3501"
        strSql += ",(select H3502 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3502"
        strSql += ",(select H3503 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3503"
        strSql += ",(select H3504 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3504"
        strSql += ",(select H3505 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3505"
        strSql += ",(select H3508 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3508"
        strSql += ",(select H3509 from HENY09F12 where " & _
                                                 " NENDO=tb1.NENDO " & _
                                                 " and  TCD=tb1.TCD " & _
                                                 " and  HCD=tb1.HCD" & _
                            ") as H3509"
        strSql += ",(select H4501 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4501"
        strSql += ",(select H4502 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4502"
        strSql += ",(select H4503 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4503"
        strSql += ",(select H4504 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4504"
        strSql += ",(select H4505 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4505"
        strSql += ",(select H4508 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4508"
        strSql += ",(select H4509 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H4509"
        ' H0151 is the last HENY09F12 lookup, making 33 subquery columns in all, each a separate
        ' correlated subquery per result row.
        strSql += ",(select H0151 from HENY09F12 where " & _
                                                         " NENDO=tb1.NENDO " & _
                                                         " and  TCD=tb1.TCD " & _
                                                         " and  HCD=tb1.HCD" & _
                                    ") as H0151"
        ' GetWareki is called on gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years. Its spaces are removed,
        ' and the text is embedded as a single-quoted literal, so every row carries the same four
        ' values. For example, gﾈﾝﾄﾞ 2020/04/01 uses 2018/04/01 for Wareki02, 2019/04/01 for
        ' Wareki01, 2020/04/01 for Wareki and 2021/04/01 for Wareki1.
        strSql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSql += ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        ' Names come from left-joined master tables. An insurer or prefecture missing from its
        ' master still yields the data row, with these columns NULL.
        strSql += ", hm1.TNM as hm1_TNM"
        strSql += ", hm1.HNM as hm1_HNM"
        strSql += ", tm1.TNM as tm1_TNM"
        ' Prefers oldhcd when it is positive. FM000 pads to three digits without the leading sign
        ' space, so oldhcd 7 gives "007". With oldhcd 0 or NULL, the comparison is not true and
        ' hcd is used instead, so hcd 12 gives "012".
        strSql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The jm1 columns are NULL when 状況F has no row with DIV 'H' for the key. Two or more such
        ' rows would repeat the data row once per match.
        strSql += ", jm1.印刷F as jm1_印刷F"
        strSql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is formatted in the database as 24-hour HH:MI:SS text, so the report receives a
        ' string rather than a time value.
        strSql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 are the GENGO rows whose SDATE to EDATE range contains gﾈﾝﾄﾞ (or its
        ' shifted date in 2019), gﾈﾝｹﾞﾂ and stuki respectively.
        strSql += ", gm1.GENGO as gm1_GENGO"
        strSql += ", gm1.SDATE as gm1_SDATE"
        strSql += ", gm2.GENGO as gm2_GENGO"
        strSql += ", gm2.SDATE as gm2_SDATE"
        strSql += ", gm3.GENGO as gm3_GENGO"
        strSql += ", gm3.SDATE as gm3_SDATE"

        ' VB gives And higher precedence than Or, so the test reads (1 to 299) or 0 or 999. Those
        ' insurer numbers step back three months; all others step back two. For example, gﾈﾝｹﾞﾂ
        ' 2020/06/01 with insurer 150 gives 2020/03/01, and with insurer 300 gives 2020/04/01. IIf
        ' evaluates both DateAdd calls and returns Object, which is implicitly converted to Date
        ' here.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Concatenating a Date into the string uses VB's implicit conversion. That follows the
        ' current culture's short date format and omits the time part only when it is midnight, so
        ' the stuki column text depends on the server culture.
        strSql += ",'" & stuki & "' as stuki"

        ' tb1 drives the query. The three inner joins drop any tb1 row that lacks a matching
        ' NENDO, TCD and HCD row in HENYFINP22, HENYFINP32 or HENYFINP42.
        strSql += " from HENYFINP12 as tb1"
        strSql += " inner join HENYFINP22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        strSql += " inner join HENYFINP32 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        strSql += " inner join HENYFINP42 as tb4 on tb1.NENDO =  tb4.NENDO and tb1.TCD =  tb4.TCD and tb1.HCD =  tb4.HCD"
        'マスター
        strSql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " & _
                                                     " hm1.HCD = tb1.HCD"
        ' This join uses TCD alone, so every row for one prefecture code gets the same TNM. More
        ' than one master row for a TCD would repeat each data row.
        strSql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        'その他
        strSql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The string literal is converted to a Date for the comparison, so the branch is taken
        ' only when gﾈﾝﾄﾞ is exactly that day at midnight.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' In that case gm1 is matched on the date five months later: 2019/01/01 plus five
            ' months is 2019/06/01, sent as '20190601'.
            strSql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Otherwise gm1 is matched on gﾈﾝﾄﾞ itself; for example, 2020/04/01 is sent as
            ' '20200401'. SDATE and EDATE are compared with this eight-digit yyyyMMdd literal, so
            ' they must compare correctly against that form.
            strSql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each GENGO join is a range match. If two ranges both contain the date, the data row
        ' appears once per match; if none contains it, the gm columns are NULL.
        strSql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Here stuki is formatted explicitly as yyyyMMdd, unlike the culture-dependent stuki text
        ' in the select list.
        strSql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with gﾈﾝﾄﾞ through the same culture-dependent Date-to-String
        ' conversion as stuki. TCD gets the plain unpadded integer, for example 13 or 1, unlike
        ' the padded form used in gchkkey.
        strSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                 " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
                 ""
        ' Rows come back in tb1.hcd order, which sets the report's row order unless the .rdlc
        ' sorts them itself. The sort uses hcd even where the displayed hm1_hcd comes from oldhcd.
        strSql += " ORDER BY tb1.hcd "
        strSql += ";"

        Return strSql
    End Function

    ''' <summary>
    ''' メッセージボックス表示
    ''' </summary>
    ''' <param name="pMsg1">タイトル</param>
    ''' <param name="pMsg2">内容</param>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' The method writes a complete inline script element with Response.Write, placing it at
        ' the current point of the output. During Page_Load, that is ahead of the page's rendered
        ' HTML.
        Dim strScript As String = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and line breaks in both texts, so an
        ' exception message cannot end the single-quoted JavaScript string early. The \n between
        ' them stays as an escape for JavaScript, which puts the title on the first line of the
        ' alert and the message on the next.
        strScript += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strScript += "<" & "/script>"

        '今回の例では HTML内に直接 JavaScriptを書いてるので
        'ClientScriptManager の RegisterStartupScript は使わない
        'RegisterStartupScriptを使って出力する場合は <script> の付加はいらない
        Response.Write(strScript)
    End Sub

End Class
