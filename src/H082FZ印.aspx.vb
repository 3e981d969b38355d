' Serves one PDF and nothing else. On load it copies the request parameters out of the session,
' builds a single SELECT over four per-year tables joined on NENDO, TCD and HCD, runs it through
' the ODBC wrapper, binds the first result table to a local report definition and writes the
' rendered bytes as the response. Sql_Select_Set reads the fields that Page_Load fills from the
' session, so it must be called only after those assignments, as Page_Load does. Exceptions other
' than the thread abort raised by Response.End become a browser alert through JMsgBox, and the
' Finally block disconnects on every path that enters the Try.
Imports Microsoft.Reporting.WebForms
Imports Microsoft.Reporting
Imports SELNETIX.OdbcDbIf
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports SELNETIX.CmnDbAcs

''' <summary>
''' Page whose whole response is a rendered PDF. Its fields hold per-request copies of the session
''' parameters: they are set at the top of Page_Load and read afterwards by Sql_Select_Set, which
''' takes no arguments of its own.
''' </summary>
Public Class H082FZ印
    Inherits System.Web.UI.Page

    '共通クラス
    Dim cm As New ClsCommon

    'パラメータ受取用構造体
    Dim pm As New ClsCommon.Param_Struct
    'パラメータ
    Dim guserid As String   'ユーザーID
    ''' <summary>
    ''' Prefecture code. It is the only row filter on tb1.TCD, written into the WHERE clause as a
    ''' bare integer, and it also supplies two digits of gchkkey.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer  'ﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
    ''' <summary>
    ''' Insurer number. It does not filter the query, which returns every insurer of the prefecture
    ''' for the year. It only chooses the month offset for tmpdate in Sql_Select_Set and supplies
    ''' three digits of gchkkey.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer  '保険者番号
    ''' <summary>
    ''' Year-month date. It is the base for tmpdate, the lookup date for the gm2 era join, and six
    ''' digits of gchkkey.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date '年月
    ''' <summary>
    ''' Year date. It is compared with tb1.NENDO, shifted to build the four Wareki label columns,
    ''' used as the gm1 era lookup date (except in one special case), and its four-digit year opens
    ''' gchkkey.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date  '年度
    ''' <summary>
    ''' Report division number. Formatted with two digits, it ends gchkkey.
    ''' </summary>
    Dim gdiv As Integer              '帳票区分
    Dim gmenu As String 'メニュー

    ''' <summary>
    ''' Integer and string classification values, copied from the session structure as they stand.
    ''' </summary>
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer

    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String

    ''' <summary>
    ''' Key string concatenated in Page_Load from year, year-month, prefecture, insurer and
    ''' division.
    ''' </summary>
    Dim gchkkey As String   'チェックキー
    ''' <summary>
    ''' Declared with upper bound 8, so the array holds nine strings at indices 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String  'チェックキー

    ''' <summary>
    ''' Only event handler of the page. It runs in a fixed order: session check, parameter copy, key
    ''' build, SQL build, and then connect, query, render and write inside the Try. Because
    ''' Response.End stops the request, the PDF bytes are the entire response body.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'セッションタイムアウトの場合、ログイン画面に遷移する
        If Session("Param") Is Nothing Then
            ' Response.Redirect called with only a URL ends the response by raising a thread
            ' abort. On a timeout, therefore, nothing below runs with the empty pm, and the mode
            ' query value tells the login page why it was reached.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            'パラメータ受取
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' From here down to gskbn3, each member of the structure is copied into a field of the
        ' same name so that Sql_Select_Set can read them without parameters.
        guserid = pm.guserid  'ユーザーID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ    'ﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ    '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ    '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ    '年度
        gdiv = pm.gdiv        '帳票区分
        gmenu = pm.gmenu 'メニュー
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Fixed-format pieces are concatenated with no separators. For example, year 2020/04/01,
        ' month 2020/06/01, prefecture 13, insurer 5 and division 1 give "2020" & "202006" & "13"
        ' & "005" & "01" = "20202020061300501". The "d2" and "d3" formats only pad with zeros, so
        ' a value wider than its pad lengthens the key instead of being cut.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical folder of the application root. The report definition is looked up there, not
        ' beside this page, so a page living in a subfolder still needs the .rdlc at the root.
        Dim pReportPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")  ' ﾚﾎﾟｰﾄｾｯﾄするﾌｫﾙﾀﾞをｾｯﾄ

        ' Wrapper object whose Connect and Disconnect calls bracket the single query of this
        ' request.
        Dim objODBC As New OdbcDbIf
        ' This named DataSet is replaced by the object returned from ExecuteSql3. Only the first
        ' table of the returned object is used.
        Dim objDS As New DataSet("DataSet1")
        Dim objReportDS As New ReportDataSource

        ' The SQL text is built before the Try. An exception while building it, for instance from
        ' GetWareki or the date arithmetic, is not handled by the Catch below, and at that point
        ' no connection has been opened.
        Dim SQLtxt As String = Sql_Select_Set()

        Try
            '接続
            objODBC.Connect("kokuho")

            '印刷データ取得SQL実行
            objDS = objODBC.ExecuteSql3(SQLtxt, -1)
            ' ReportViewer オブジェクトの初期化
            ReportViewer1.Reset()
            ' レポートのパスを指定
            ReportViewer1.LocalReport.ReportPath = pReportPath & "H082FZ印.rdlc"
            ' 参照するデータセットがのデータを 設定
            objReportDS.Name = "DataSet1"
            ' First result table, carrying the aliased column names built in Sql_Select_Set. An
            ' empty table is not checked for here and is passed on like any other.
            objReportDS.Value = objDS.Tables(0)
            ' 一つのデータソースを追加
            ReportViewer1.LocalReport.DataSources.Add(objReportDS)
            ' 呼び出し元への情報書き込み
            Dim mimeType As String = Nothing
            ' Render fills these ByRef arguments with the output's MIME type, encoding, file
            ' extension, stream ids and warnings.
            Dim encoding As String = Nothing
            Dim extension As String = Nothing
            Dim streamids As String() = Nothing
            Dim warnings As Warning() = Nothing
            ' PDF format with Nothing as the device info, so page settings come from the report
            ' definition itself. The complete document is returned in memory as one byte array.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)
            ' Content type is set before the bytes are written. No Content-Disposition header is
            ' added, so the browser decides whether to show the PDF inline or save it.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End sends what has been written and stops the request by raising
            ' ThreadAbortException. The empty first Catch absorbs that exception so a normal
            ' finish is not reported as an error, and the Finally still disconnects.
            Response.End()

            objDS.Dispose()
            objReportDS = Nothing

        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure, such as a connect, SQL or render error, is shown as a script
            ' alert with the handler name and the exception message. Exit Sub leaves only after
            ' the Finally has closed the connection, and no PDF is sent on this path.
            Call JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            '切断
            objODBC.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the complete statement text in one string. Every value is concatenated as a literal
    ''' rather than passed as a parameter. It reads gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and
    ''' cm, so those fields must already be set when it is called.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim wSQL As String = ""

        ' Each column is renamed with its table alias and an underscore, so tb1.H101101 arrives as
        ' tb1_H101101. These output names are what the report data source receives, and renaming
        ' or dropping an alias changes what the report can find.
        wSQL = "select "

        '保険者
        wSQL = wSQL & " tb1.TCD as tb1_TCD"
        ' The first select item has no leading comma and every later one starts with one. A column
        ' inserted before tb1.TCD must take over that role.
        wSQL = wSQL & ",tb1.HCD as tb1_HCD"
        wSQL = wSQL & ",tb1.NENDO as tb1_NENDO"
        ' tb1 lists ten blocks of fifteen columns each, 150 in all, each column named H101 plus a
        ' block digit plus 01 to 15. The blocks appear in the order 1 to 8, then 0, then 9, and
        ' that order is also the column order of the resulting DataTable.
        wSQL = wSQL & ",tb1.H101101 as tb1_H101101"
        wSQL = wSQL & ",tb1.H101102 as tb1_H101102"
        wSQL = wSQL & ",tb1.H101103 as tb1_H101103"
        wSQL = wSQL & ",tb1.H101104 as tb1_H101104"
        wSQL = wSQL & ",tb1.H101105 as tb1_H101105"
        wSQL = wSQL & ",tb1.H101106 as tb1_H101106"
        wSQL = wSQL & ",tb1.H101107 as tb1_H101107"
        wSQL = wSQL & ",tb1.H101108 as tb1_H101108"
        wSQL = wSQL & ",tb1.H101109 as tb1_H101109"
        wSQL = wSQL & ",tb1.H101110 as tb1_H101110"
        wSQL = wSQL & ",tb1.H101111 as tb1_H101111"
        wSQL = wSQL & ",tb1.H101112 as tb1_H101112"
        wSQL = wSQL & ",tb1.H101113 as tb1_H101113"
        wSQL = wSQL & ",tb1.H101114 as tb1_H101114"
        wSQL = wSQL & ",tb1.H101115 as tb1_H101115"
        wSQL = wSQL & ",tb1.H101201 as tb1_H101201"
        wSQL = wSQL & ",tb1.H101202 as tb1_H101202"
        wSQL = wSQL & ",tb1.H101203 as tb1_H101203"
        wSQL = wSQL & ",tb1.H101204 as tb1_H101204"
        wSQL = wSQL & ",tb1.H101205 as tb1_H101205"
        wSQL = wSQL & ",tb1.H101206 as tb1_H101206"
        wSQL = wSQL & ",tb1.H101207 as tb1_H101207"
        wSQL = wSQL & ",tb1.H101208 as tb1_H101208"
        wSQL = wSQL & ",tb1.H101209 as tb1_H101209"
        wSQL = wSQL & ",tb1.H101210 as tb1_H101210"
        wSQL = wSQL & ",tb1.H101211 as tb1_H101211"
        wSQL = wSQL & ",tb1.H101212 as tb1_H101212"
        wSQL = wSQL & ",tb1.H101213 as tb1_H101213"
        wSQL = wSQL & ",tb1.H101214 as tb1_H101214"
        wSQL = wSQL & ",tb1.H101215 as tb1_H101215"
        wSQL = wSQL & ",tb1.H101301 as tb1_H101301"
        wSQL = wSQL & ",tb1.H101302 as tb1_H101302"
        wSQL = wSQL & ",tb1.H101303 as tb1_H101303"
        wSQL = wSQL & ",tb1.H101304 as tb1_H101304"
        wSQL = wSQL & ",tb1.H101305 as tb1_H101305"
        wSQL = wSQL & ",tb1.H101306 as tb1_H101306"
        wSQL = wSQL & ",tb1.H101307 as tb1_H101307"
        wSQL = wSQL & ",tb1.H101308 as tb1_H101308"
        wSQL = wSQL & ",tb1.H101309 as tb1_H101309"
        wSQL = wSQL & ",tb1.H101310 as tb1_H101310"
        wSQL = wSQL & ",tb1.H101311 as tb1_H101311"
        wSQL = wSQL & ",tb1.H101312 as tb1_H101312"
        wSQL = wSQL & ",tb1.H101313 as tb1_H101313"
        wSQL = wSQL & ",tb1.H101314 as tb1_H101314"
        wSQL = wSQL & ",tb1.H101315 as tb1_H101315"
        wSQL = wSQL & ",tb1.H101401 as tb1_H101401"
        wSQL = wSQL & ",tb1.H101402 as tb1_H101402"
        wSQL = wSQL & ",tb1.H101403 as tb1_H101403"
        wSQL = wSQL & ",tb1.H101404 as tb1_H101404"
        wSQL = wSQL & ",tb1.H101405 as tb1_H101405"
        wSQL = wSQL & ",tb1.H101406 as tb1_H101406"
        wSQL = wSQL & ",tb1.H101407 as tb1_H101407"
        wSQL = wSQL & ",tb1.H101408 as tb1_H101408"
        wSQL = wSQL & ",tb1.H101409 as tb1_H101409"
        wSQL = wSQL & ",tb1.H101410 as tb1_H101410"
        wSQL = wSQL & ",tb1.H101411 as tb1_H101411"
        wSQL = wSQL & ",tb1.H101412 as tb1_H101412"
        wSQL = wSQL & ",tb1.H101413 as tb1_H101413"
        wSQL = wSQL & ",tb1.H101414 as tb1_H101414"
        wSQL = wSQL & ",tb1.H101415 as tb1_H101415"
        wSQL = wSQL & ",tb1.H101501 as tb1_H101501"
        wSQL = wSQL & ",tb1.H101502 as tb1_H101502"
        wSQL = wSQL & ",tb1.H101503 as tb1_H101503"
        wSQL = wSQL & ",tb1.H101504 as tb1_H101504"
        wSQL = wSQL & ",tb1.H101505 as tb1_H101505"
        wSQL = wSQL & ",tb1.H101506 as tb1_H101506"
        wSQL = wSQL & ",tb1.H101507 as tb1_H101507"
        wSQL = wSQL & ",tb1.H101508 as tb1_H101508"
        wSQL = wSQL & ",tb1.H101509 as tb1_H101509"
        wSQL = wSQL & ",tb1.H101510 as tb1_H101510"
        wSQL = wSQL & ",tb1.H101511 as tb1_H101511"
        wSQL = wSQL & ",tb1.H101512 as tb1_H101512"
        wSQL = wSQL & ",tb1.H101513 as tb1_H101513"
        wSQL = wSQL & ",tb1.H101514 as tb1_H101514"
        wSQL = wSQL & ",tb1.H101515 as tb1_H101515"
        wSQL = wSQL & ",tb1.H101601 as tb1_H101601"
        wSQL = wSQL & ",tb1.H101602 as tb1_H101602"
        wSQL = wSQL & ",tb1.H101603 as tb1_H101603"
        wSQL = wSQL & ",tb1.H101604 as tb1_H101604"
        wSQL = wSQL & ",tb1.H101605 as tb1_H101605"
        wSQL = wSQL & ",tb1.H101606 as tb1_H101606"
        wSQL = wSQL & ",tb1.H101607 as tb1_H101607"
        wSQL = wSQL & ",tb1.H101608 as tb1_H101608"
        wSQL = wSQL & ",tb1.H101609 as tb1_H101609"
        wSQL = wSQL & ",tb1.H101610 as tb1_H101610"
        wSQL = wSQL & ",tb1.H101611 as tb1_H101611"
        wSQL = wSQL & ",tb1.H101612 as tb1_H101612"
        wSQL = wSQL & ",tb1.H101613 as tb1_H101613"
        wSQL = wSQL & ",tb1.H101614 as tb1_H101614"
        wSQL = wSQL & ",tb1.H101615 as tb1_H101615"
        wSQL = wSQL & ",tb1.H101701 as tb1_H101701"
        wSQL = wSQL & ",tb1.H101702 as tb1_H101702"
        wSQL = wSQL & ",tb1.H101703 as tb1_H101703"
        wSQL = wSQL & ",tb1.H101704 as tb1_H101704"
        wSQL = wSQL & ",tb1.H101705 as tb1_H101705"
        wSQL = wSQL & ",tb1.H101706 as tb1_H101706"
        wSQL = wSQL & ",tb1.H101707 as tb1_H101707"
        wSQL = wSQL & ",tb1.H101708 as tb1_H101708"
        wSQL = wSQL & ",tb1.H101709 as tb1_H101709"
        wSQL = wSQL & ",tb1.H101710 as tb1_H101710"
        wSQL = wSQL & ",tb1.H101711 as tb1_H101711"
        wSQL = wSQL & ",tb1.H101712 as tb1_H101712"
        wSQL = wSQL & ",tb1.H101713 as tb1_H101713"
        wSQL = wSQL & ",tb1.H101714 as tb1_H101714"
        wSQL = wSQL & ",tb1.H101715 as tb1_H101715"
        wSQL = wSQL & ",tb1.H101801 as tb1_H101801"
        wSQL = wSQL & ",tb1.H101802 as tb1_H101802"
        wSQL = wSQL & ",tb1.H101803 as tb1_H101803"
        wSQL = wSQL & ",tb1.H101804 as tb1_H101804"
        wSQL = wSQL & ",tb1.H101805 as tb1_H101805"
        wSQL = wSQL & ",tb1.H101806 as tb1_H101806"
        wSQL = wSQL & ",tb1.H101807 as tb1_H101807"
        wSQL = wSQL & ",tb1.H101808 as tb1_H101808"
        wSQL = wSQL & ",tb1.H101809 as tb1_H101809"
        wSQL = wSQL & ",tb1.H101810 as tb1_H101810"
        wSQL = wSQL & ",tb1.H101811 as tb1_H101811"
        wSQL = wSQL & ",tb1.H101812 as tb1_H101812"
        wSQL = wSQL & ",tb1.H101813 as tb1_H101813"
        wSQL = wSQL & ",tb1.H101814 as tb1_H101814"
        wSQL = wSQL & ",tb1.H101815 as tb1_H101815"
        ' Block 0 is listed here, after block 8 and before block 9, not first.
        wSQL = wSQL & ",tb1.H101001 as tb1_H101001"
        wSQL = wSQL & ",tb1.H101002 as tb1_H101002"
        wSQL = wSQL & ",tb1.H101003 as tb1_H101003"
        wSQL = wSQL & ",tb1.H101004 as tb1_H101004"
        wSQL = wSQL & ",tb1.H101005 as tb1_H101005"
        wSQL = wSQL & ",tb1.H101006 as tb1_H101006"
        wSQL = wSQL & ",tb1.H101007 as tb1_H101007"
        wSQL = wSQL & ",tb1.H101008 as tb1_H101008"
        wSQL = wSQL & ",tb1.H101009 as tb1_H101009"
        wSQL = wSQL & ",tb1.H101010 as tb1_H101010"
        wSQL = wSQL & ",tb1.H101011 as tb1_H101011"
        wSQL = wSQL & ",tb1.H101012 as tb1_H101012"
        wSQL = wSQL & ",tb1.H101013 as tb1_H101013"
        wSQL = wSQL & ",tb1.H101014 as tb1_H101014"
        wSQL = wSQL & ",tb1.H101015 as tb1_H101015"
        wSQL = wSQL & ",tb1.H101901 as tb1_H101901"
        wSQL = wSQL & ",tb1.H101902 as tb1_H101902"
        wSQL = wSQL & ",tb1.H101903 as tb1_H101903"
        wSQL = wSQL & ",tb1.H101904 as tb1_H101904"
        wSQL = wSQL & ",tb1.H101905 as tb1_H101905"
        wSQL = wSQL & ",tb1.H101906 as tb1_H101906"
        wSQL = wSQL & ",tb1.H101907 as tb1_H101907"
        wSQL = wSQL & ",tb1.H101908 as tb1_H101908"
        wSQL = wSQL & ",tb1.H101909 as tb1_H101909"
        wSQL = wSQL & ",tb1.H101910 as tb1_H101910"
        wSQL = wSQL & ",tb1.H101911 as tb1_H101911"
        wSQL = wSQL & ",tb1.H101912 as tb1_H101912"
        wSQL = wSQL & ",tb1.H101913 as tb1_H101913"
        wSQL = wSQL & ",tb1.H101914 as tb1_H101914"
        wSQL = wSQL & ",tb1.H101915 as tb1_H101915"

        '被保険者
        wSQL = wSQL & ",tb2.H201101 as tb2_H201101"
        ' tb2 mirrors tb1 with the H201 prefix: the same ten blocks in the same order, 150
        ' columns. It adds no key columns, because the joins force its NENDO, TCD and HCD to equal
        ' tb1's.
        wSQL = wSQL & ",tb2.H201102 as tb2_H201102"
        wSQL = wSQL & ",tb2.H201103 as tb2_H201103"
        wSQL = wSQL & ",tb2.H201104 as tb2_H201104"
        wSQL = wSQL & ",tb2.H201105 as tb2_H201105"
        wSQL = wSQL & ",tb2.H201106 as tb2_H201106"
        wSQL = wSQL & ",tb2.H201107 as tb2_H201107"
        wSQL = wSQL & ",tb2.H201108 as tb2_H201108"
        wSQL = wSQL & ",tb2.H201109 as tb2_H201109"
        wSQL = wSQL & ",tb2.H201110 as tb2_H201110"
        wSQL = wSQL & ",tb2.H201111 as tb2_H201111"
        wSQL = wSQL & ",tb2.H201112 as tb2_H201112"
        wSQL = wSQL & ",tb2.H201113 as tb2_H201113"
        wSQL = wSQL & ",tb2.H201114 as tb2_H201114"
        wSQL = wSQL & ",tb2.H201115 as tb2_H201115"
        wSQL = wSQL & ",tb2.H201201 as tb2_H201201"
        wSQL = wSQL & ",tb2.H201202 as tb2_H201202"
        wSQL = wSQL & ",tb2.H201203 as tb2_H201203"
        wSQL = wSQL & ",tb2.H201204 as tb2_H201204"
        wSQL = wSQL & ",tb2.H201205 as tb2_H201205"
        wSQL = wSQL & ",tb2.H201206 as tb2_H201206"
        wSQL = wSQL & ",tb2.H201207 as tb2_H201207"
        wSQL = wSQL & ",tb2.H201208 as tb2_H201208"
        wSQL = wSQL & ",tb2.H201209 as tb2_H201209"
        wSQL = wSQL & ",tb2.H201210 as tb2_H201210"
        wSQL = wSQL & ",tb2.H201211 as tb2_H201211"
        wSQL = wSQL & ",tb2.H201212 as tb2_H201212"
        wSQL = wSQL & ",tb2.H201213 as tb2_H201213"
        wSQL = wSQL & ",tb2.H201214 as tb2_H201214"
        wSQL = wSQL & ",tb2.H201215 as tb2_H201215"
        wSQL = wSQL & ",tb2.H201301 as tb2_H201301"
        wSQL = wSQL & ",tb2.H201302 as tb2_H201302"
        wSQL = wSQL & ",tb2.H201303 as tb2_H201303"
        wSQL = wSQL & ",tb2.H201304 as tb2_H201304"
        wSQL = wSQL & ",tb2.H201305 as tb2_H201305"
        wSQL = wSQL & ",tb2.H201306 as tb2_H201306"
        wSQL = wSQL & ",tb2.H201307 as tb2_H201307"
        wSQL = wSQL & ",tb2.H201308 as tb2_H201308"
        wSQL = wSQL & ",tb2.H201309 as tb2_H201309"
        wSQL = wSQL & ",tb2.H201310 as tb2_H201310"
        wSQL = wSQL & ",tb2.H201311 as tb2_H201311"
        wSQL = wSQL & ",tb2.H201312 as tb2_H201312"
        wSQL = wSQL & ",tb2.H201313 as tb2_H201313"
        wSQL = wSQL & ",tb2.H201314 as tb2_H201314"
        wSQL = wSQL & ",tb2.H201315 as tb2_H201315"
        wSQL = wSQL & ",tb2.H201401 as tb2_H201401"
        wSQL = wSQL & ",tb2.H201402 as tb2_H201402"
        wSQL = wSQL & ",tb2.H201403 as tb2_H201403"
        wSQL = wSQL & ",tb2.H201404 as tb2_H201404"
        wSQL = wSQL & ",tb2.H201405 as tb2_H201405"
        wSQL = wSQL & ",tb2.H201406 as tb2_H201406"
        wSQL = wSQL & ",tb2.H201407 as tb2_H201407"
        wSQL = wSQL & ",tb2.H201408 as tb2_H201408"
        wSQL = wSQL & ",tb2.H201409 as tb2_H201409"
        wSQL = wSQL & ",tb2.H201410 as tb2_H201410"
        wSQL = wSQL & ",tb2.H201411 as tb2_H201411"
        wSQL = wSQL & ",tb2.H201412 as tb2_H201412"
        wSQL = wSQL & ",tb2.H201413 as tb2_H201413"
        wSQL = wSQL & ",tb2.H201414 as tb2_H201414"
        wSQL = wSQL & ",tb2.H201415 as tb2_H201415"
        wSQL = wSQL & ",tb2.H201501 as tb2_H201501"
        wSQL = wSQL & ",tb2.H201502 as tb2_H201502"
        wSQL = wSQL & ",tb2.H201503 as tb2_H201503"
        wSQL = wSQL & ",tb2.H201504 as tb2_H201504"
        wSQL = wSQL & ",tb2.H201505 as tb2_H201505"
        wSQL = wSQL & ",tb2.H201506 as tb2_H201506"
        wSQL = wSQL & ",tb2.H201507 as tb2_H201507"
        wSQL = wSQL & ",tb2.H201508 as tb2_H201508"
        wSQL = wSQL & ",tb2.H201509 as tb2_H201509"
        wSQL = wSQL & ",tb2.H201510 as tb2_H201510"
        wSQL = wSQL & ",tb2.H201511 as tb2_H201511"
        wSQL = wSQL & ",tb2.H201512 as tb2_H201512"
        wSQL = wSQL & ",tb2.H201513 as tb2_H201513"
        wSQL = wSQL & ",tb2.H201514 as tb2_H201514"
        wSQL = wSQL & ",tb2.H201515 as tb2_H201515"
        wSQL = wSQL & ",tb2.H201601 as tb2_H201601"
        wSQL = wSQL & ",tb2.H201602 as tb2_H201602"
        wSQL = wSQL & ",tb2.H201603 as tb2_H201603"
        wSQL = wSQL & ",tb2.H201604 as tb2_H201604"
        wSQL = wSQL & ",tb2.H201605 as tb2_H201605"
        wSQL = wSQL & ",tb2.H201606 as tb2_H201606"
        wSQL = wSQL & ",tb2.H201607 as tb2_H201607"
        wSQL = wSQL & ",tb2.H201608 as tb2_H201608"
        wSQL = wSQL & ",tb2.H201609 as tb2_H201609"
        wSQL = wSQL & ",tb2.H201610 as tb2_H201610"
        wSQL = wSQL & ",tb2.H201611 as tb2_H201611"
        wSQL = wSQL & ",tb2.H201612 as tb2_H201612"
        wSQL = wSQL & ",tb2.H201613 as tb2_H201613"
        wSQL = wSQL & ",tb2.H201614 as tb2_H201614"
        wSQL = wSQL & ",tb2.H201615 as tb2_H201615"
        wSQL = wSQL & ",tb2.H201701 as tb2_H201701"
        wSQL = wSQL & ",tb2.H201702 as tb2_H201702"
        wSQL = wSQL & ",tb2.H201703 as tb2_H201703"
        wSQL = wSQL & ",tb2.H201704 as tb2_H201704"
        wSQL = wSQL & ",tb2.H201705 as tb2_H201705"
        wSQL = wSQL & ",tb2.H201706 as tb2_H201706"
        wSQL = wSQL & ",tb2.H201707 as tb2_H201707"
        wSQL = wSQL & ",tb2.H201708 as tb2_H201708"
        wSQL = wSQL & ",tb2.H201709 as tb2_H201709"
        wSQL = wSQL & ",tb2.H201710 as tb2_H201710"
        wSQL = wSQL & ",tb2.H201711 as tb2_H201711"
        wSQL = wSQL & ",tb2.H201712 as tb2_H201712"
        wSQL = wSQL & ",tb2.H201713 as tb2_H201713"
        wSQL = wSQL & ",tb2.H201714 as tb2_H201714"
        wSQL = wSQL & ",tb2.H201715 as tb2_H201715"
        wSQL = wSQL & ",tb2.H201801 as tb2_H201801"
        wSQL = wSQL & ",tb2.H201802 as tb2_H201802"
        wSQL = wSQL & ",tb2.H201803 as tb2_H201803"
        wSQL = wSQL & ",tb2.H201804 as tb2_H201804"
        wSQL = wSQL & ",tb2.H201805 as tb2_H201805"
        wSQL = wSQL & ",tb2.H201806 as tb2_H201806"
        wSQL = wSQL & ",tb2.H201807 as tb2_H201807"
        wSQL = wSQL & ",tb2.H201808 as tb2_H201808"
        wSQL = wSQL & ",tb2.H201809 as tb2_H201809"
        wSQL = wSQL & ",tb2.H201810 as tb2_H201810"
        wSQL = wSQL & ",tb2.H201811 as tb2_H201811"
        wSQL = wSQL & ",tb2.H201812 as tb2_H201812"
        wSQL = wSQL & ",tb2.H201813 as tb2_H201813"
        wSQL = wSQL & ",tb2.H201814 as tb2_H201814"
        wSQL = wSQL & ",tb2.H201815 as tb2_H201815"
        wSQL = wSQL & ",tb2.H201001 as tb2_H201001"
        wSQL = wSQL & ",tb2.H201002 as tb2_H201002"
        wSQL = wSQL & ",tb2.H201003 as tb2_H201003"
        wSQL = wSQL & ",tb2.H201004 as tb2_H201004"
        wSQL = wSQL & ",tb2.H201005 as tb2_H201005"
        wSQL = wSQL & ",tb2.H201006 as tb2_H201006"
        wSQL = wSQL & ",tb2.H201007 as tb2_H201007"
        wSQL = wSQL & ",tb2.H201008 as tb2_H201008"
        wSQL = wSQL & ",tb2.H201009 as tb2_H201009"
        wSQL = wSQL & ",tb2.H201010 as tb2_H201010"
        wSQL = wSQL & ",tb2.H201011 as tb2_H201011"
        wSQL = wSQL & ",tb2.H201012 as tb2_H201012"
        wSQL = wSQL & ",tb2.H201013 as tb2_H201013"
        wSQL = wSQL & ",tb2.H201014 as tb2_H201014"
        wSQL = wSQL & ",tb2.H201015 as tb2_H201015"
        wSQL = wSQL & ",tb2.H201901 as tb2_H201901"
        wSQL = wSQL & ",tb2.H201902 as tb2_H201902"
        wSQL = wSQL & ",tb2.H201903 as tb2_H201903"
        wSQL = wSQL & ",tb2.H201904 as tb2_H201904"
        wSQL = wSQL & ",tb2.H201905 as tb2_H201905"
        wSQL = wSQL & ",tb2.H201906 as tb2_H201906"
        wSQL = wSQL & ",tb2.H201907 as tb2_H201907"
        wSQL = wSQL & ",tb2.H201908 as tb2_H201908"
        wSQL = wSQL & ",tb2.H201909 as tb2_H201909"
        wSQL = wSQL & ",tb2.H201910 as tb2_H201910"
        wSQL = wSQL & ",tb2.H201911 as tb2_H201911"
        wSQL = wSQL & ",tb2.H201912 as tb2_H201912"
        wSQL = wSQL & ",tb2.H201913 as tb2_H201913"
        wSQL = wSQL & ",tb2.H201914 as tb2_H201914"
        wSQL = wSQL & ",tb2.H201915 as tb2_H201915"

        '保険者非違施設
        wSQL = wSQL & ",tb3.H301101 as tb3_H301101"
        ' tb3 has only nine blocks, 135 columns. Its block order is 1 to 5, 7, 8, 0, 9, with no
        ' H3016xx block at all.
        wSQL = wSQL & ",tb3.H301102 as tb3_H301102"
        wSQL = wSQL & ",tb3.H301103 as tb3_H301103"
        wSQL = wSQL & ",tb3.H301104 as tb3_H301104"
        wSQL = wSQL & ",tb3.H301105 as tb3_H301105"
        wSQL = wSQL & ",tb3.H301106 as tb3_H301106"
        wSQL = wSQL & ",tb3.H301107 as tb3_H301107"
        wSQL = wSQL & ",tb3.H301108 as tb3_H301108"
        wSQL = wSQL & ",tb3.H301109 as tb3_H301109"
        wSQL = wSQL & ",tb3.H301110 as tb3_H301110"
        wSQL = wSQL & ",tb3.H301111 as tb3_H301111"
        wSQL = wSQL & ",tb3.H301112 as tb3_H301112"
        wSQL = wSQL & ",tb3.H301113 as tb3_H301113"
        wSQL = wSQL & ",tb3.H301114 as tb3_H301114"
        wSQL = wSQL & ",tb3.H301115 as tb3_H301115"
        wSQL = wSQL & ",tb3.H301201 as tb3_H301201"
        wSQL = wSQL & ",tb3.H301202 as tb3_H301202"
        wSQL = wSQL & ",tb3.H301203 as tb3_H301203"
        wSQL = wSQL & ",tb3.H301204 as tb3_H301204"
        wSQL = wSQL & ",tb3.H301205 as tb3_H301205"
        wSQL = wSQL & ",tb3.H301206 as tb3_H301206"
        wSQL = wSQL & ",tb3.H301207 as tb3_H301207"
        wSQL = wSQL & ",tb3.H301208 as tb3_H301208"
        wSQL = wSQL & ",tb3.H301209 as tb3_H301209"
        wSQL = wSQL & ",tb3.H301210 as tb3_H301210"
        wSQL = wSQL & ",tb3.H301211 as tb3_H301211"
        wSQL = wSQL & ",tb3.H301212 as tb3_H301212"
        wSQL = wSQL & ",tb3.H301213 as tb3_H301213"
        wSQL = wSQL & ",tb3.H301214 as tb3_H301214"
        wSQL = wSQL & ",tb3.H301215 as tb3_H301215"
        wSQL = wSQL & ",tb3.H301301 as tb3_H301301"
        wSQL = wSQL & ",tb3.H301302 as tb3_H301302"
        wSQL = wSQL & ",tb3.H301303 as tb3_H301303"
        wSQL = wSQL & ",tb3.H301304 as tb3_H301304"
        wSQL = wSQL & ",tb3.H301305 as tb3_H301305"
        wSQL = wSQL & ",tb3.H301306 as tb3_H301306"
        wSQL = wSQL & ",tb3.H301307 as tb3_H301307"
        wSQL = wSQL & ",tb3.H301308 as tb3_H301308"
        wSQL = wSQL & ",tb3.H301309 as tb3_H301309"
        wSQL = wSQL & ",tb3.H301310 as tb3_H301310"
        wSQL = wSQL & ",tb3.H301311 as tb3_H301311"
        wSQL = wSQL & ",tb3.H301312 as tb3_H301312"
        wSQL = wSQL & ",tb3.H301313 as tb3_H301313"
        wSQL = wSQL & ",tb3.H301314 as tb3_H301314"
        wSQL = wSQL & ",tb3.H301315 as tb3_H301315"
        wSQL = wSQL & ",tb3.H301401 as tb3_H301401"
        wSQL = wSQL & ",tb3.H301402 as tb3_H301402"
        wSQL = wSQL & ",tb3.H301403 as tb3_H301403"
        wSQL = wSQL & ",tb3.H301404 as tb3_H301404"
        wSQL = wSQL & ",tb3.H301405 as tb3_H301405"
        wSQL = wSQL & ",tb3.H301406 as tb3_H301406"
        wSQL = wSQL & ",tb3.H301407 as tb3_H301407"
        wSQL = wSQL & ",tb3.H301408 as tb3_H301408"
        wSQL = wSQL & ",tb3.H301409 as tb3_H301409"
        wSQL = wSQL & ",tb3.H301410 as tb3_H301410"
        wSQL = wSQL & ",tb3.H301411 as tb3_H301411"
        wSQL = wSQL & ",tb3.H301412 as tb3_H301412"
        wSQL = wSQL & ",tb3.H301413 as tb3_H301413"
        wSQL = wSQL & ",tb3.H301414 as tb3_H301414"
        wSQL = wSQL & ",tb3.H301415 as tb3_H301415"
        wSQL = wSQL & ",tb3.H301501 as tb3_H301501"
        wSQL = wSQL & ",tb3.H301502 as tb3_H301502"
        wSQL = wSQL & ",tb3.H301503 as tb3_H301503"
        wSQL = wSQL & ",tb3.H301504 as tb3_H301504"
        wSQL = wSQL & ",tb3.H301505 as tb3_H301505"
        wSQL = wSQL & ",tb3.H301506 as tb3_H301506"
        wSQL = wSQL & ",tb3.H301507 as tb3_H301507"
        wSQL = wSQL & ",tb3.H301508 as tb3_H301508"
        wSQL = wSQL & ",tb3.H301509 as tb3_H301509"
        wSQL = wSQL & ",tb3.H301510 as tb3_H301510"
        wSQL = wSQL & ",tb3.H301511 as tb3_H301511"
        wSQL = wSQL & ",tb3.H301512 as tb3_H301512"
        wSQL = wSQL & ",tb3.H301513 as tb3_H301513"
        wSQL = wSQL & ",tb3.H301514 as tb3_H301514"
        wSQL = wSQL & ",tb3.H301515 as tb3_H301515"
        ' Block 7 directly follows block 5 in tb3.
        wSQL = wSQL & ",tb3.H301701 as tb3_H301701"
        wSQL = wSQL & ",tb3.H301702 as tb3_H301702"
        wSQL = wSQL & ",tb3.H301703 as tb3_H301703"
        wSQL = wSQL & ",tb3.H301704 as tb3_H301704"
        wSQL = wSQL & ",tb3.H301705 as tb3_H301705"
        wSQL = wSQL & ",tb3.H301706 as tb3_H301706"
        wSQL = wSQL & ",tb3.H301707 as tb3_H301707"
        wSQL = wSQL & ",tb3.H301708 as tb3_H301708"
        wSQL = wSQL & ",tb3.H301709 as tb3_H301709"
        wSQL = wSQL & ",tb3.H301710 as tb3_H301710"
        wSQL = wSQL & ",tb3.H301711 as tb3_H301711"
        wSQL = wSQL & ",tb3.H301712 as tb3_H301712"
        wSQL = wSQL & ",tb3.H301713 as tb3_H301713"
        wSQL = wSQL & ",tb3.H301714 as tb3_H301714"
        wSQL = wSQL & ",tb3.H301715 as tb3_H301715"
        wSQL = wSQL & ",tb3.H301801 as tb3_H301801"
        wSQL = wSQL & ",tb3.H301802 as tb3_H301802"
        wSQL = wSQL & ",tb3.H301803 as tb3_H301803"
        wSQL = wSQL & ",tb3.H301804 as tb3_H301804"
        wSQL = wSQL & ",tb3.H301805 as tb3_H301805"
        wSQL = wSQL & ",tb3.H301806 as tb3_H301806"
        wSQL = wSQL & ",tb3.H301807 as tb3_H301807"
        wSQL = wSQL & ",tb3.H301808 as tb3_H301808"
        wSQL = wSQL & ",tb3.H301809 as tb3_H301809"
        wSQL = wSQL & ",tb3.H301810 as tb3_H301810"
        wSQL = wSQL & ",tb3.H301811 as tb3_H301811"
        wSQL = wSQL & ",tb3.H301812 as tb3_H301812"
        wSQL = wSQL & ",tb3.H301813 as tb3_H301813"
        wSQL = wSQL & ",tb3.H301814 as tb3_H301814"
        wSQL = wSQL & ",tb3.H301815 as tb3_H301815"
        wSQL = wSQL & ",tb3.H301001 as tb3_H301001"
        wSQL = wSQL & ",tb3.H301002 as tb3_H301002"
        wSQL = wSQL & ",tb3.H301003 as tb3_H301003"
        wSQL = wSQL & ",tb3.H301004 as tb3_H301004"
        wSQL = wSQL & ",tb3.H301005 as tb3_H301005"
        wSQL = wSQL & ",tb3.H301006 as tb3_H301006"
        wSQL = wSQL & ",tb3.H301007 as tb3_H301007"
        wSQL = wSQL & ",tb3.H301008 as tb3_H301008"
        wSQL = wSQL & ",tb3.H301009 as tb3_H301009"
        wSQL = wSQL & ",tb3.H301010 as tb3_H301010"
        wSQL = wSQL & ",tb3.H301011 as tb3_H301011"
        wSQL = wSQL & ",tb3.H301012 as tb3_H301012"
        wSQL = wSQL & ",tb3.H301013 as tb3_H301013"
        wSQL = wSQL & ",tb3.H301014 as tb3_H301014"
        wSQL = wSQL & ",tb3.H301015 as tb3_H301015"
        wSQL = wSQL & ",tb3.H301901 as tb3_H301901"
        wSQL = wSQL & ",tb3.H301902 as tb3_H301902"
        wSQL = wSQL & ",tb3.H301903 as tb3_H301903"
        wSQL = wSQL & ",tb3.H301904 as tb3_H301904"
        wSQL = wSQL & ",tb3.H301905 as tb3_H301905"
        wSQL = wSQL & ",tb3.H301906 as tb3_H301906"
        wSQL = wSQL & ",tb3.H301907 as tb3_H301907"
        wSQL = wSQL & ",tb3.H301908 as tb3_H301908"
        wSQL = wSQL & ",tb3.H301909 as tb3_H301909"
        wSQL = wSQL & ",tb3.H301910 as tb3_H301910"
        wSQL = wSQL & ",tb3.H301911 as tb3_H301911"
        wSQL = wSQL & ",tb3.H301912 as tb3_H301912"
        wSQL = wSQL & ",tb3.H301913 as tb3_H301913"
        wSQL = wSQL & ",tb3.H301914 as tb3_H301914"
        wSQL = wSQL & ",tb3.H301915 as tb3_H301915"

        '保険者点検
        wSQL = wSQL & ",tb4.H401101 as tb4_H401101"
        ' tb4 uses the same nine-block layout as tb3 with the H401 prefix. It likewise has no 6
        ' block, for 135 columns.
        wSQL = wSQL & ",tb4.H401102 as tb4_H401102"
        wSQL = wSQL & ",tb4.H401103 as tb4_H401103"
        wSQL = wSQL & ",tb4.H401104 as tb4_H401104"
        wSQL = wSQL & ",tb4.H401105 as tb4_H401105"
        wSQL = wSQL & ",tb4.H401106 as tb4_H401106"
        wSQL = wSQL & ",tb4.H401107 as tb4_H401107"
        wSQL = wSQL & ",tb4.H401108 as tb4_H401108"
        wSQL = wSQL & ",tb4.H401109 as tb4_H401109"
        wSQL = wSQL & ",tb4.H401110 as tb4_H401110"
        wSQL = wSQL & ",tb4.H401111 as tb4_H401111"
        wSQL = wSQL & ",tb4.H401112 as tb4_H401112"
        wSQL = wSQL & ",tb4.H401113 as tb4_H401113"
        wSQL = wSQL & ",tb4.H401114 as tb4_H401114"
        wSQL = wSQL & ",tb4.H401115 as tb4_H401115"
        wSQL = wSQL & ",tb4.H401201 as tb4_H401201"
        wSQL = wSQL & ",tb4.H401202 as tb4_H401202"
        wSQL = wSQL & ",tb4.H401203 as tb4_H401203"
        wSQL = wSQL & ",tb4.H401204 as tb4_H401204"
        wSQL = wSQL & ",tb4.H401205 as tb4_H401205"
        wSQL = wSQL & ",tb4.H401206 as tb4_H401206"
        wSQL = wSQL & ",tb4.H401207 as tb4_H401207"
        wSQL = wSQL & ",tb4.H401208 as tb4_H401208"
        wSQL = wSQL & ",tb4.H401209 as tb4_H401209"
        wSQL = wSQL & ",tb4.H401210 as tb4_H401210"
        wSQL = wSQL & ",tb4.H401211 as tb4_H401211"
        wSQL = wSQL & ",tb4.H401212 as tb4_H401212"
        wSQL = wSQL & ",tb4.H401213 as tb4_H401213"
        wSQL = wSQL & ",tb4.H401214 as tb4_H401214"
        wSQL = wSQL & ",tb4.H401215 as tb4_H401215"
        wSQL = wSQL & ",tb4.H401301 as tb4_H401301"
        wSQL = wSQL & ",tb4.H401302 as tb4_H401302"
        wSQL = wSQL & ",tb4.H401303 as tb4_H401303"
        wSQL = wSQL & ",tb4.H401304 as tb4_H401304"
        wSQL = wSQL & ",tb4.H401305 as tb4_H401305"
        wSQL = wSQL & ",tb4.H401306 as tb4_H401306"
        wSQL = wSQL & ",tb4.H401307 as tb4_H401307"
        wSQL = wSQL & ",tb4.H401308 as tb4_H401308"
        wSQL = wSQL & ",tb4.H401309 as tb4_H401309"
        wSQL = wSQL & ",tb4.H401310 as tb4_H401310"
        wSQL = wSQL & ",tb4.H401311 as tb4_H401311"
        wSQL = wSQL & ",tb4.H401312 as tb4_H401312"
        wSQL = wSQL & ",tb4.H401313 as tb4_H401313"
        wSQL = wSQL & ",tb4.H401314 as tb4_H401314"
        wSQL = wSQL & ",tb4.H401315 as tb4_H401315"
        wSQL = wSQL & ",tb4.H401401 as tb4_H401401"
        wSQL = wSQL & ",tb4.H401402 as tb4_H401402"
        wSQL = wSQL & ",tb4.H401403 as tb4_H401403"
        wSQL = wSQL & ",tb4.H401404 as tb4_H401404"
        wSQL = wSQL & ",tb4.H401405 as tb4_H401405"
        wSQL = wSQL & ",tb4.H401406 as tb4_H401406"
        wSQL = wSQL & ",tb4.H401407 as tb4_H401407"
        wSQL = wSQL & ",tb4.H401408 as tb4_H401408"
        wSQL = wSQL & ",tb4.H401409 as tb4_H401409"
        wSQL = wSQL & ",tb4.H401410 as tb4_H401410"
        wSQL = wSQL & ",tb4.H401411 as tb4_H401411"
        wSQL = wSQL & ",tb4.H401412 as tb4_H401412"
        wSQL = wSQL & ",tb4.H401413 as tb4_H401413"
        wSQL = wSQL & ",tb4.H401414 as tb4_H401414"
        wSQL = wSQL & ",tb4.H401415 as tb4_H401415"
        wSQL = wSQL & ",tb4.H401501 as tb4_H401501"
        wSQL = wSQL & ",tb4.H401502 as tb4_H401502"
        wSQL = wSQL & ",tb4.H401503 as tb4_H401503"
        wSQL = wSQL & ",tb4.H401504 as tb4_H401504"
        wSQL = wSQL & ",tb4.H401505 as tb4_H401505"
        wSQL = wSQL & ",tb4.H401506 as tb4_H401506"
        wSQL = wSQL & ",tb4.H401507 as tb4_H401507"
        wSQL = wSQL & ",tb4.H401508 as tb4_H401508"
        wSQL = wSQL & ",tb4.H401509 as tb4_H401509"
        wSQL = wSQL & ",tb4.H401510 as tb4_H401510"
        wSQL = wSQL & ",tb4.H401511 as tb4_H401511"
        wSQL = wSQL & ",tb4.H401512 as tb4_H401512"
        wSQL = wSQL & ",tb4.H401513 as tb4_H401513"
        wSQL = wSQL & ",tb4.H401514 as tb4_H401514"
        wSQL = wSQL & ",tb4.H401515 as tb4_H401515"
        ' Block 7 directly follows block 5 in tb4, matching tb3.
        wSQL = wSQL & ",tb4.H401701 as tb4_H401701"
        wSQL = wSQL & ",tb4.H401702 as tb4_H401702"
        wSQL = wSQL & ",tb4.H401703 as tb4_H401703"
        wSQL = wSQL & ",tb4.H401704 as tb4_H401704"
        wSQL = wSQL & ",tb4.H401705 as tb4_H401705"
        wSQL = wSQL & ",tb4.H401706 as tb4_H401706"
        wSQL = wSQL & ",tb4.H401707 as tb4_H401707"
        wSQL = wSQL & ",tb4.H401708 as tb4_H401708"
        wSQL = wSQL & ",tb4.H401709 as tb4_H401709"
        wSQL = wSQL & ",tb4.H401710 as tb4_H401710"
        wSQL = wSQL & ",tb4.H401711 as tb4_H401711"
        wSQL = wSQL & ",tb4.H401712 as tb4_H401712"
        wSQL = wSQL & ",tb4.H401713 as tb4_H401713"
        wSQL = wSQL & ",tb4.H401714 as tb4_H401714"
        wSQL = wSQL & ",tb4.H401715 as tb4_H401715"
        wSQL = wSQL & ",tb4.H401801 as tb4_H401801"
        wSQL = wSQL & ",tb4.H401802 as tb4_H401802"
        wSQL = wSQL & ",tb4.H401803 as tb4_H401803"
        wSQL = wSQL & ",tb4.H401804 as tb4_H401804"
        wSQL = wSQL & ",tb4.H401805 as tb4_H401805"
        wSQL = wSQL & ",tb4.H401806 as tb4_H401806"
        wSQL = wSQL & ",tb4.H401807 as tb4_H401807"
        wSQL = wSQL & ",tb4.H401808 as tb4_H401808"
        wSQL = wSQL & ",tb4.H401809 as tb4_H401809"
        wSQL = wSQL & ",tb4.H401810 as tb4_H401810"
        wSQL = wSQL & ",tb4.H401811 as tb4_H401811"
        wSQL = wSQL & ",tb4.H401812 as tb4_H401812"
        wSQL = wSQL & ",tb4.H401813 as tb4_H401813"
        wSQL = wSQL & ",tb4.H401814 as tb4_H401814"
        wSQL = wSQL & ",tb4.H401815 as tb4_H401815"
        wSQL = wSQL & ",tb4.H401001 as tb4_H401001"
        wSQL = wSQL & ",tb4.H401002 as tb4_H401002"
        wSQL = wSQL & ",tb4.H401003 as tb4_H401003"
        wSQL = wSQL & ",tb4.H401004 as tb4_H401004"
        wSQL = wSQL & ",tb4.H401005 as tb4_H401005"
        wSQL = wSQL & ",tb4.H401006 as tb4_H401006"
        wSQL = wSQL & ",tb4.H401007 as tb4_H401007"
        wSQL = wSQL & ",tb4.H401008 as tb4_H401008"
        wSQL = wSQL & ",tb4.H401009 as tb4_H401009"
        wSQL = wSQL & ",tb4.H401010 as tb4_H401010"
        wSQL = wSQL & ",tb4.H401011 as tb4_H401011"
        wSQL = wSQL & ",tb4.H401012 as tb4_H401012"
        wSQL = wSQL & ",tb4.H401013 as tb4_H401013"
        wSQL = wSQL & ",tb4.H401014 as tb4_H401014"
        wSQL = wSQL & ",tb4.H401015 as tb4_H401015"
        wSQL = wSQL & ",tb4.H401901 as tb4_H401901"
        wSQL = wSQL & ",tb4.H401902 as tb4_H401902"
        wSQL = wSQL & ",tb4.H401903 as tb4_H401903"
        wSQL = wSQL & ",tb4.H401904 as tb4_H401904"
        wSQL = wSQL & ",tb4.H401905 as tb4_H401905"
        wSQL = wSQL & ",tb4.H401906 as tb4_H401906"
        wSQL = wSQL & ",tb4.H401907 as tb4_H401907"
        wSQL = wSQL & ",tb4.H401908 as tb4_H401908"
        wSQL = wSQL & ",tb4.H401909 as tb4_H401909"
        wSQL = wSQL & ",tb4.H401910 as tb4_H401910"
        wSQL = wSQL & ",tb4.H401911 as tb4_H401911"
        wSQL = wSQL & ",tb4.H401912 as tb4_H401912"
        wSQL = wSQL & ",tb4.H401913 as tb4_H401913"
        wSQL = wSQL & ",tb4.H401914 as tb4_H401914"
        wSQL = wSQL & ",tb4.H401915 as tb4_H401915"

        ' Each extra value comes from its own scalar subquery correlated on the same NENDO, TCD
        ' and HCD as the joins. The value is NULL when HENY092F22 has no matching row, and the
        ' database rejects the whole statement if more than one row matches, since a subquery used
        ' as a value may yield at most one row. These columns keep their bare names with no table
        ' prefix.
        wSQL = wSQL & ",(select H1501 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1501"

        wSQL = wSQL & ",(select H1502 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1502"

        wSQL = wSQL & ",(select H1503 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1503"
        wSQL = wSQL & ",(select H1504 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1504"

        wSQL = wSQL & ",(select H1505 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1505"

        wSQL = wSQL & ",(select H1506 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1506"

        ' Groups 1 and 2 select items 01 to 06, then 08 and 09. Item 07 is not selected in any
        ' group.
        wSQL = wSQL & ",(select H1508 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1508"

        wSQL = wSQL & ",(select H1509 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H1509"

        wSQL = wSQL & ",(select H2501 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2501"

        wSQL = wSQL & ",(select H2502 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2502"

        wSQL = wSQL & ",(select H2503 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2503"
        wSQL = wSQL & ",(select H2504 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2504"

        wSQL = wSQL & ",(select H2505 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2505"

        wSQL = wSQL & ",(select H2506 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2506"

        wSQL = wSQL & ",(select H2508 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2508"

        wSQL = wSQL & ",(select H2509 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H2509"

        wSQL = wSQL & ",(select H3501 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3501"

        wSQL = wSQL & ",(select H3502 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3502"

        wSQL = wSQL & ",(select H3503 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3503"
        wSQL = wSQL & ",(select H3504 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3504"

        wSQL = wSQL & ",(select H3505 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3505"


        ' Group 3 goes from 3505 straight to 3508, so unlike groups 1 and 2 it has no 06 item.
        wSQL = wSQL & ",(select H3508 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3508"

        wSQL = wSQL & ",(select H3509 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H3509"

        wSQL = wSQL & ",(select H4501 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4501"

        wSQL = wSQL & ",(select H4502 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4502"

        wSQL = wSQL & ",(select H4503 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4503"
        wSQL = wSQL & ",(select H4504 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4504"

        wSQL = wSQL & ",(select H4505 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4505"
        ' Group 4 also stops at 05 before 08, like group 3.
        wSQL = wSQL & ",(select H4508 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4508"
        wSQL = wSQL & ",(select H4509 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H4509"

        ' H0151 follows a different naming pattern from the grouped items above but is fetched the
        ' same way.
        wSQL = wSQL & ",(select H0151 from HENY092F22 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD) as H0151"


        ' Four label columns use the year shifted by -2, -1, 0 and +1. For a year of 2020/04/01,
        ' GetWareki receives the string forms of 2018/04/01, 2019/04/01, 2020/04/01 and
        ' 2021/04/01. CStr uses the current culture's date format, and spaces are stripped from
        ' each result. Each label is embedded as a quoted literal, so it is the same on every
        ' returned row.
        wSQL = wSQL & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        wSQL = wSQL & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        wSQL = wSQL & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        wSQL = wSQL & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        ' Master names come from left joins and are NULL when no master row matches.
        wSQL = wSQL & ", hm1.TNM as hm1_TNM"
        wSQL = wSQL & ", hm1.HNM as hm1_HNM"
        wSQL = wSQL & ", tm1.TNM as tm1_TNM"
        ' Three-digit insurer code text. A positive oldhcd wins, so oldhcd 12 gives "012";
        ' otherwise hcd is used, so hcd 5 gives "005". A NULL oldhcd fails the test and also falls
        ' back to hcd. FM drops to_char's leading sign space, and 000 pads to three digits.
        wSQL = wSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' Status row fields are NULL when no 状況F row with DIV 'H' matches. The time column is
        ' turned into text such as 14:05:09.
        wSQL = wSQL & ", jm1.印刷F as jm1_印刷F"
        wSQL = wSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        wSQL = wSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' Era name and start date for three dates. gm1 uses the year (or the shifted date in the
        ' 2019 case), gm2 uses the year-month, and gm3 uses tmpdate.
        wSQL = wSQL & ", gm1.GENGO as gm1_GENGO"
        wSQL = wSQL & ", gm1.SDATE as gm1_SDATE"
        wSQL = wSQL & ", gm2.GENGO as gm2_GENGO"
        wSQL = wSQL & ", gm2.SDATE as gm2_SDATE"
        wSQL = wSQL & ", gm3.GENGO as gm3_GENGO"
        wSQL = wSQL & ", gm3.SDATE as gm3_SDATE"

        '数値_枝番
        Dim tmpdate As Date
        ' Insurer numbers 0, 1 to 299 and 999 step back three months; every other number steps
        ' back two. With a month of 2020/06/01, insurer 150 gives 2020/03/01 and insurer 300 gives
        ' 2020/04/01. IIf evaluates both DateAdd calls and returns Object, which is converted back
        ' to Date on assignment.
        tmpdate = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' tmpdate enters the text through the implicit Date-to-String conversion, so the stuki
        ' literal takes the current culture's default form, unlike the explicit yyyyMMdd used for
        ' the gm3 join.
        wSQL = wSQL & ",'" & tmpdate & "' as stuki"


        '保険者
        wSQL = wSQL & " from HENYFINP12 as tb1"
        '被保険者
        wSQL = wSQL & " inner join HENYFINP22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        '保険者非違施設
        wSQL = wSQL & " inner join HENYFINP32 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        '保険者点検
        wSQL = wSQL & " inner join HENYFINP42 as tb4 on tb1.NENDO =  tb4.NENDO and tb1.TCD =  tb4.TCD and tb1.HCD =  tb4.HCD"

        ' The three inner joins above keep only keys present in all four tables, so an insurer
        ' missing from any one of them disappears from the report. The left joins from here on
        ' keep the row and leave their columns NULL when nothing matches, while a second matching
        ' row duplicates the output row.
        wSQL = wSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"

        ' Prefecture master is matched on TCD alone.
        wSQL = wSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' The DIV = 'H' test sits in the ON clause, so rows of other divisions are ignored without
        ' dropping insurers that lack a status row.
        wSQL = wSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The string is converted to a Date for the comparison, so this branch runs only when the
        ' year date is exactly 2019-01-01. The era is then looked up five months later, at
        ' 20190601; any other year uses itself, for example 20200401.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            wSQL = wSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Both range ends are inclusive. Eight-digit yyyyMMdd strings compare in the same
            ' order as the dates they stand for.
            wSQL = wSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' Era for the year-month date, matched the same way.
        wSQL = wSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Era for tmpdate, formatted explicitly, so it does not depend on the culture format used
        ' for the stuki column.
        wSQL = wSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & tmpdate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & tmpdate.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with the year's default string form in quotes, so the database must
        ' read that text as NENDO's type. TCD is compared as a plain number. There is no HCD
        ' condition, so every insurer of the prefecture for that year is returned.
        wSQL = wSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        'ソート追加
        wSQL = wSQL & " ORDER BY tb1.hcd "

        ' Statement terminator, sent to ExecuteSql3 as part of the text.
        wSQL = wSQL & ";"

        ' Returns the finished text; nothing has been executed at this point.
        Return wSQL

    End Function

    ''' <summary>
    ''' Writes an inline script that pops up an alert with two lines of text. JavaScriptStringEncode
    ''' escapes quotes, backslashes and line breaks, so message text cannot close the alert string.
    ''' Since it goes through Response.Write during Page_Load, the script is placed ahead of the
    ''' page markup in the output.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        Dim msg As String
        msg = "<script language=javascript>"
        ' The VB literal "\n" reaches the browser as the JavaScript newline escape, putting the
        ' handler name and the message on separate lines of the alert.
        msg = msg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        msg = msg & "</script>"
        Response.Write(msg)
    End Sub
End Class
