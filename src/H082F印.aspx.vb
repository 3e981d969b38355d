Imports Microsoft.Reporting.WebForms

''' <summary>
''' Serves one PDF per request. Page_Load copies the session parameters into the fields below, and
''' Sql_Select_Set turns them into a single SELECT. Page_Load then runs that SELECT on the "kokuho"
''' connection, binds the first result table to H082F印.rdlc and writes the rendered PDF as the whole
''' response. Sql_Select_Set reads gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so it may run
''' only after Page_Load has filled them. On failure, JMsgBox's browser alert is the only output the
''' user gets.
''' </summary>
Public Class H082F印
    Inherits System.Web.UI.Page

    ' グローバル変数宣言
    Dim guserid As String                           'ユーザーID
    ''' <summary>
    ''' Each request is served by a new page instance, so these fields keep nothing between requests
    ''' and Page_Load refills them from the session every time.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                   '都道府県番号
    ''' <summary>
    ''' The insurer number never reaches the WHERE clause, which filters only on fiscal year and
    ''' prefecture, so the PDF lists every insurer of the prefecture. It decides how far stuki steps
    ''' back: 0, 999 and 1 to 299 give three months, and anything else gives two. With a submission
    ''' month of 2020/06/01, insurer 5 gives 2020/03/01 and insurer 300 gives 2020/04/01. In gchkkey
    ''' it is padded to three digits, so 7 becomes "007"; a value of 1000 or more is not cut and
    ''' makes the key longer.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                     '保険者番号
    ''' <summary>
    ''' This is the submission month. The gm2 era lookup uses its full date, and stuki is derived
    ''' from it by stepping back two or three months.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date                              '年月
    ''' <summary>
    ''' The fiscal year is kept as a Date. gchkkey takes only its year, but the full date is
    ''' compared with 2019/01/01 and formatted as yyyyMMdd for the era lookup. It must therefore be
    ''' exactly 1 January 2019 for the 2019 era branch to apply.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' Only gchkkey reads this value, padded there to two digits, so 3 becomes "03" and 12 stays
    ''' "12".
    ''' </summary>
    Dim gdiv As Integer
    Dim gmenu As String                             'パラメタメニュー
    Dim gikbn1 As Integer                           '遷移時データ区分(1)
    Dim gikbn2 As Integer                           '遷移時データ区分(2)
    Dim gikbn3 As Integer                           '遷移時データ区分(3)
    Dim gskbn1 As String                            '遷移時処理区分(1)
    Dim gskbn2 As String                            '遷移時処理区分(2)
    Dim gskbn3 As String                            '遷移時処理区分(3)
    ''' <summary>
    ''' Page_Load builds this from five fields in a fixed order: the fiscal year's four-digit year,
    ''' the submission month as yyyyMM, the prefecture as two digits, the insurer as three and gdiv
    ''' as two. Fiscal year 2020/01/01, month 2020/06/01, prefecture 13, insurer 5 and gdiv 1 give
    ''' "20202020061300501", which is seventeen characters. A number wider than its pad lengthens
    ''' the key instead of being truncated.
    ''' </summary>
    Dim gchkkey As String                           'チェック用年月都道府県保険者データ区分

    ''' <summary>
    ''' Declared with upper bound 8, the array has nine slots, indices 0 to 8, and each holds
    ''' Nothing until it is assigned.
    ''' </summary>
    Dim gupdchk(8) As String

    ''' <summary>
    ''' This instance supplies GetWareki for the era labels in the query.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' This is a default only; Page_Load replaces it with the session value before any field reads
    ''' from it.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct
    '=========================================================================================
    ' [ 機能 ]
    ' 　　初期処理
    ' [ 解説 ]
    ' 
    ' [ 引数 ]
    '   sender As System.Object     このメソッドを呼び出したオブジェクト
    '   e As System.EventArgs       イベント発生時のソースから送られるデータを含んだオブジェクト
    ' [ 戻値 ]
    '    なし
    '=========================================================================================
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' sessionのチェック
        If Session("Param") Is Nothing Then
            'ユーザーIDがセッション切れの場合、ログインページに戻す
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' On timeout Response.Redirect ends the request by throwing ThreadAbortException, so
            ' the lines below run only when a session value exists.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' 変数
        'ユーザーID
        guserid = pm.guserid
        '都道府県番号
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        '保険者番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        '提出年月
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' Sql_Select_Set reads gﾈﾝﾄﾞ for the WHERE filter, the gm1 era join and all four Wareki
        ' labels. This copy must therefore happen before the SQL is built further down in this
        ' method, or those parts would use the default Date value.
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        '月次
        gdiv = pm.gdiv
        'パラメタメニュー
        gmenu = pm.gmenu
        '遷移時データ区分(1)
        gikbn1 = pm.gikbn1
        '遷移時データ区分(2)
        gikbn2 = pm.gikbn2
        '遷移時データ区分(3)
        gikbn3 = pm.gikbn3
        '遷移時処理区分(1)
        gskbn1 = pm.gskbn1
        '遷移時処理区分(2)
        gskbn2 = pm.gskbn2
        '遷移時処理区分(3)
        gskbn3 = pm.gskbn3
        'チェック用年月都道府県保険者データ区分
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '帳票パスの変数を宣言
        Dim strPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        'データベース宣言
        Dim aDbSKLHEN As OdbcDbIf = New OdbcDbIf
        'データセット宣言
        Dim aDsSELNETIX As DataSet = New DataSet("DataSet1")

        '帳票作成
        Dim rds As Microsoft.Reporting.WebForms.ReportDataSource = New Microsoft.Reporting.WebForms.ReportDataSource
        ' The SQL is built before the Try, so an exception raised while building it is not
        ' reported through JMsgBox.
        Dim SQLstr3 As String

        '表示データ用
        SQLstr3 = Sql_Select_Set()

        ' Connecting, querying, setting up the report and rendering all sit inside this block. The
        ' Finally below therefore closes the connection on every way out of it, including the
        ' ThreadAbortException raised by Response.End.
        Try

            'database open
            aDbSKLHEN.Connect("kokuho")


            ' The returned DataSet takes the place of the empty "DataSet1" created above, and only
            ' its first table is used below. The SQL text runs exactly as Sql_Select_Set returned
            ' it, with all filter values already written into the string.
            aDsSELNETIX = aDbSKLHEN.ExecuteSql3(SQLstr3, -1)

            ' Reset clears any earlier report definition and data sources from the control before
            ' the path and the single source are set.
            Me.ReportViewer1.Reset()
            ' strPath is the physical root folder of the application, so the .rdlc file is read
            ' from there.
            Me.ReportViewer1.LocalReport.ReportPath = strPath + "H082F印.rdlc"

            ' This name must equal the dataset name inside H082F印.rdlc, and every alias built in
            ' Sql_Select_Set is a field name the report binds to. Renaming either one breaks the
            ' report's binding.
            rds.Name = "DataSet1"
            ' Only the first table of the result is handed to the report.
            rds.Value = aDsSELNETIX.Tables(0)

            ' The report looks this source up by the name "DataSet1". Because Reset ran first, it
            ' is the only entry in the collection for this render.
            Me.ReportViewer1.LocalReport.DataSources.Add(rds)
            ' "PDF" is the format name LocalReport.Render expects for PDF output. The Content-Type
            ' header set below is a fixed literal that matches this choice.
            Dim reportType As String = "PDF"
            ' Render overwrites mimeType and the other ByRef variables below. The response then
            ' uses its own literal content type rather than the value returned here.
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim fileNameExtension As String = Nothing
            Dim streams As String() = Nothing
            Dim warnings As Warning() = Nothing

            ' Passing no device info leaves the PDF at its defaults. The whole document comes back
            ' in memory as one byte array, and the ByRef arguments receive the MIME type,
            ' encoding, extension, stream ids and warnings.
            Dim adBytes As Byte() = Me.ReportViewer1.LocalReport.Render(reportType, Nothing, mimeType, encoding, fileNameExtension, streams, warnings)

            'PDF
            Response.ContentType = "Application/pdf"
            ' No Content-Disposition header is set, so the browser decides whether the PDF opens
            ' inline or is saved.
            Response.BinaryWrite(adBytes)
            ' Ending the response here keeps the page's own markup from being appended after the
            ' PDF bytes. Response.End throws ThreadAbortException, which the first Catch below
            ' absorbs so it is not shown as an error.
            Response.End()

            '終了処理
            aDsSELNETIX.Dispose()
            rds = Nothing

        Catch thd As System.Threading.ThreadAbortException
            'Response.Endはスレッドの強制終了(ThreadAbortException)を行う為、対処

        Catch ex As Exception
            ' The message reaches the user as a browser alert written into the page output, and
            ' Exit Sub returns to normal page processing.
            Call JMsgBox("Page_Load", ex.Message)
            ' Exit Sub leaves Page_Load, but the Finally block still runs first and closes the
            ' connection. No Response.End happened on this path, so ASP.NET goes on to render the
            ' page's own markup after the alert script.
            Exit Sub
        Finally
            ' This runs after every path through the Try: a finished render, the
            ' ThreadAbortException from Response.End, or an error shown through JMsgBox.
            aDbSKLHEN.Disconnect()
        End Try

    End Sub
    '=========================================================================================
    ' [ 機能 ]
    ' 　　データセレクト設定処理
    ' [ 解説 ]
    ' 
    ' [ 引数 ]
    '   なし
    '
    ' [ 戻値 ]
    '   データセレクトのSQL文
    '=========================================================================================

    Private Function Sql_Select_Set() As String
        ' The function's own name serves as its result variable. Every following line appends to
        ' it with +=, and the final Return hands back the finished text.
        Sql_Select_Set = ""
        ' This builds one SELECT whose column aliases are the report's field names. Data columns
        ' carry a tb1_ to tb4_ prefix naming their table, and each table's fifteen-column blocks
        ' run in group order 1 to 8, then 0, then 9.
        Sql_Select_Set = "select "
        ' The three key columns come from tb1 alone. The inner joins force tb2 to tb4 to carry the
        ' same NENDO, TCD and HCD, so those keys are not selected again from the other tables.
        Sql_Select_Set += " tb1.TCD" & " as tb1_TCD"
        ' From here on each fragment begins with its own comma, and only tb1.TCD, the first
        ' column, has none. A column can therefore be added or removed as a single line anywhere
        ' after it without breaking the list.
        Sql_Select_Set += ",tb1.HCD" & " as tb1_HCD"
        Sql_Select_Set += ",tb1.NENDO" & " as tb1_NENDO"
        ' Every tb1 data column follows one pattern: H101, then a group digit, then a two-digit
        ' item from 01 to 15. The alias keeps that name behind the tb1_ prefix, so tb1.H101203
        ' becomes tb1_H101203. Adding, removing or renaming a line here changes the set of fields
        ' the report can bind to.
        Sql_Select_Set += ",tb1.H101101" & " as tb1_H101101"
        Sql_Select_Set += ",tb1.H101102" & " as tb1_H101102"
        Sql_Select_Set += ",tb1.H101103" & " as tb1_H101103"
        Sql_Select_Set += ",tb1.H101104" & " as tb1_H101104"
        Sql_Select_Set += ",tb1.H101105" & " as tb1_H101105"
        Sql_Select_Set += ",tb1.H101106" & " as tb1_H101106"
        Sql_Select_Set += ",tb1.H101107" & " as tb1_H101107"
        Sql_Select_Set += ",tb1.H101108" & " as tb1_H101108"
        Sql_Select_Set += ",tb1.H101109" & " as tb1_H101109"
        Sql_Select_Set += ",tb1.H101110" & " as tb1_H101110"
        Sql_Select_Set += ",tb1.H101111" & " as tb1_H101111"
        Sql_Select_Set += ",tb1.H101112" & " as tb1_H101112"
        Sql_Select_Set += ",tb1.H101113" & " as tb1_H101113"
        Sql_Select_Set += ",tb1.H101114" & " as tb1_H101114"
        Sql_Select_Set += ",tb1.H101115" & " as tb1_H101115"
        Sql_Select_Set += ",tb1.H101201" & " as tb1_H101201"
        Sql_Select_Set += ",tb1.H101202" & " as tb1_H101202"
        Sql_Select_Set += ",tb1.H101203" & " as tb1_H101203"
        Sql_Select_Set += ",tb1.H101204" & " as tb1_H101204"
        Sql_Select_Set += ",tb1.H101205" & " as tb1_H101205"
        Sql_Select_Set += ",tb1.H101206" & " as tb1_H101206"
        Sql_Select_Set += ",tb1.H101207" & " as tb1_H101207"
        Sql_Select_Set += ",tb1.H101208" & " as tb1_H101208"
        Sql_Select_Set += ",tb1.H101209" & " as tb1_H101209"
        Sql_Select_Set += ",tb1.H101210" & " as tb1_H101210"
        Sql_Select_Set += ",tb1.H101211" & " as tb1_H101211"
        Sql_Select_Set += ",tb1.H101212" & " as tb1_H101212"
        Sql_Select_Set += ",tb1.H101213" & " as tb1_H101213"
        Sql_Select_Set += ",tb1.H101214" & " as tb1_H101214"
        Sql_Select_Set += ",tb1.H101215" & " as tb1_H101215"
        Sql_Select_Set += ",tb1.H101301" & " as tb1_H101301"
        Sql_Select_Set += ",tb1.H101302" & " as tb1_H101302"
        Sql_Select_Set += ",tb1.H101303" & " as tb1_H101303"
        Sql_Select_Set += ",tb1.H101304" & " as tb1_H101304"
        Sql_Select_Set += ",tb1.H101305" & " as tb1_H101305"
        Sql_Select_Set += ",tb1.H101306" & " as tb1_H101306"
        Sql_Select_Set += ",tb1.H101307" & " as tb1_H101307"
        Sql_Select_Set += ",tb1.H101308" & " as tb1_H101308"
        Sql_Select_Set += ",tb1.H101309" & " as tb1_H101309"
        Sql_Select_Set += ",tb1.H101310" & " as tb1_H101310"
        Sql_Select_Set += ",tb1.H101311" & " as tb1_H101311"
        Sql_Select_Set += ",tb1.H101312" & " as tb1_H101312"
        Sql_Select_Set += ",tb1.H101313" & " as tb1_H101313"
        Sql_Select_Set += ",tb1.H101314" & " as tb1_H101314"
        Sql_Select_Set += ",tb1.H101315" & " as tb1_H101315"
        Sql_Select_Set += ",tb1.H101401" & " as tb1_H101401"
        Sql_Select_Set += ",tb1.H101402" & " as tb1_H101402"
        Sql_Select_Set += ",tb1.H101403" & " as tb1_H101403"
        Sql_Select_Set += ",tb1.H101404" & " as tb1_H101404"
        Sql_Select_Set += ",tb1.H101405" & " as tb1_H101405"
        Sql_Select_Set += ",tb1.H101406" & " as tb1_H101406"
        Sql_Select_Set += ",tb1.H101407" & " as tb1_H101407"
        Sql_Select_Set += ",tb1.H101408" & " as tb1_H101408"
        Sql_Select_Set += ",tb1.H101409" & " as tb1_H101409"
        Sql_Select_Set += ",tb1.H101410" & " as tb1_H101410"
        Sql_Select_Set += ",tb1.H101411" & " as tb1_H101411"
        Sql_Select_Set += ",tb1.H101412" & " as tb1_H101412"
        Sql_Select_Set += ",tb1.H101413" & " as tb1_H101413"
        Sql_Select_Set += ",tb1.H101414" & " as tb1_H101414"
        Sql_Select_Set += ",tb1.H101415" & " as tb1_H101415"
        Sql_Select_Set += ",tb1.H101501" & " as tb1_H101501"
        Sql_Select_Set += ",tb1.H101502" & " as tb1_H101502"
        Sql_Select_Set += ",tb1.H101503" & " as tb1_H101503"
        Sql_Select_Set += ",tb1.H101504" & " as tb1_H101504"
        Sql_Select_Set += ",tb1.H101505" & " as tb1_H101505"
        Sql_Select_Set += ",tb1.H101506" & " as tb1_H101506"
        Sql_Select_Set += ",tb1.H101507" & " as tb1_H101507"
        Sql_Select_Set += ",tb1.H101508" & " as tb1_H101508"
        Sql_Select_Set += ",tb1.H101509" & " as tb1_H101509"
        Sql_Select_Set += ",tb1.H101510" & " as tb1_H101510"
        Sql_Select_Set += ",tb1.H101511" & " as tb1_H101511"
        Sql_Select_Set += ",tb1.H101512" & " as tb1_H101512"
        Sql_Select_Set += ",tb1.H101513" & " as tb1_H101513"
        Sql_Select_Set += ",tb1.H101514" & " as tb1_H101514"
        Sql_Select_Set += ",tb1.H101515" & " as tb1_H101515"
        Sql_Select_Set += ",tb1.H101601" & " as tb1_H101601"
        Sql_Select_Set += ",tb1.H101602" & " as tb1_H101602"
        Sql_Select_Set += ",tb1.H101603" & " as tb1_H101603"
        Sql_Select_Set += ",tb1.H101604" & " as tb1_H101604"
        Sql_Select_Set += ",tb1.H101605" & " as tb1_H101605"
        Sql_Select_Set += ",tb1.H101606" & " as tb1_H101606"
        Sql_Select_Set += ",tb1.H101607" & " as tb1_H101607"
        Sql_Select_Set += ",tb1.H101608" & " as tb1_H101608"
        Sql_Select_Set += ",tb1.H101609" & " as tb1_H101609"
        Sql_Select_Set += ",tb1.H101610" & " as tb1_H101610"
        Sql_Select_Set += ",tb1.H101611" & " as tb1_H101611"
        Sql_Select_Set += ",tb1.H101612" & " as tb1_H101612"
        Sql_Select_Set += ",tb1.H101613" & " as tb1_H101613"
        Sql_Select_Set += ",tb1.H101614" & " as tb1_H101614"
        Sql_Select_Set += ",tb1.H101615" & " as tb1_H101615"
        Sql_Select_Set += ",tb1.H101701" & " as tb1_H101701"
        Sql_Select_Set += ",tb1.H101702" & " as tb1_H101702"
        Sql_Select_Set += ",tb1.H101703" & " as tb1_H101703"
        Sql_Select_Set += ",tb1.H101704" & " as tb1_H101704"
        Sql_Select_Set += ",tb1.H101705" & " as tb1_H101705"
        Sql_Select_Set += ",tb1.H101706" & " as tb1_H101706"
        Sql_Select_Set += ",tb1.H101707" & " as tb1_H101707"
        Sql_Select_Set += ",tb1.H101708" & " as tb1_H101708"
        Sql_Select_Set += ",tb1.H101709" & " as tb1_H101709"
        Sql_Select_Set += ",tb1.H101710" & " as tb1_H101710"
        Sql_Select_Set += ",tb1.H101711" & " as tb1_H101711"
        Sql_Select_Set += ",tb1.H101712" & " as tb1_H101712"
        Sql_Select_Set += ",tb1.H101713" & " as tb1_H101713"
        Sql_Select_Set += ",tb1.H101714" & " as tb1_H101714"
        Sql_Select_Set += ",tb1.H101715" & " as tb1_H101715"
        ' Group 8 closes the run of groups 1 to 8. Groups 0 and 9 follow, in that order.
        Sql_Select_Set += ",tb1.H101801" & " as tb1_H101801"
        Sql_Select_Set += ",tb1.H101802" & " as tb1_H101802"
        Sql_Select_Set += ",tb1.H101803" & " as tb1_H101803"
        Sql_Select_Set += ",tb1.H101804" & " as tb1_H101804"
        Sql_Select_Set += ",tb1.H101805" & " as tb1_H101805"
        Sql_Select_Set += ",tb1.H101806" & " as tb1_H101806"
        Sql_Select_Set += ",tb1.H101807" & " as tb1_H101807"
        Sql_Select_Set += ",tb1.H101808" & " as tb1_H101808"
        Sql_Select_Set += ",tb1.H101809" & " as tb1_H101809"
        Sql_Select_Set += ",tb1.H101810" & " as tb1_H101810"
        Sql_Select_Set += ",tb1.H101811" & " as tb1_H101811"
        Sql_Select_Set += ",tb1.H101812" & " as tb1_H101812"
        Sql_Select_Set += ",tb1.H101813" & " as tb1_H101813"
        Sql_Select_Set += ",tb1.H101814" & " as tb1_H101814"
        Sql_Select_Set += ",tb1.H101815" & " as tb1_H101815"
        ' Group 0 comes after group 8 rather than before group 1, so H101001 sits right after
        ' H101815 in the column order. Its alias still carries the 0, as in tb1_H101001.
        Sql_Select_Set += ",tb1.H101001" & " as tb1_H101001"
        Sql_Select_Set += ",tb1.H101002" & " as tb1_H101002"
        Sql_Select_Set += ",tb1.H101003" & " as tb1_H101003"
        Sql_Select_Set += ",tb1.H101004" & " as tb1_H101004"
        Sql_Select_Set += ",tb1.H101005" & " as tb1_H101005"
        Sql_Select_Set += ",tb1.H101006" & " as tb1_H101006"
        Sql_Select_Set += ",tb1.H101007" & " as tb1_H101007"
        Sql_Select_Set += ",tb1.H101008" & " as tb1_H101008"
        Sql_Select_Set += ",tb1.H101009" & " as tb1_H101009"
        Sql_Select_Set += ",tb1.H101010" & " as tb1_H101010"
        Sql_Select_Set += ",tb1.H101011" & " as tb1_H101011"
        Sql_Select_Set += ",tb1.H101012" & " as tb1_H101012"
        Sql_Select_Set += ",tb1.H101013" & " as tb1_H101013"
        Sql_Select_Set += ",tb1.H101014" & " as tb1_H101014"
        Sql_Select_Set += ",tb1.H101015" & " as tb1_H101015"
        ' Group 9 closes tb1. That gives 150 data columns after the three keys: ten groups of
        ' fifteen items each.
        Sql_Select_Set += ",tb1.H101901" & " as tb1_H101901"
        Sql_Select_Set += ",tb1.H101902" & " as tb1_H101902"
        Sql_Select_Set += ",tb1.H101903" & " as tb1_H101903"
        Sql_Select_Set += ",tb1.H101904" & " as tb1_H101904"
        Sql_Select_Set += ",tb1.H101905" & " as tb1_H101905"
        Sql_Select_Set += ",tb1.H101906" & " as tb1_H101906"
        Sql_Select_Set += ",tb1.H101907" & " as tb1_H101907"
        Sql_Select_Set += ",tb1.H101908" & " as tb1_H101908"
        Sql_Select_Set += ",tb1.H101909" & " as tb1_H101909"
        Sql_Select_Set += ",tb1.H101910" & " as tb1_H101910"
        Sql_Select_Set += ",tb1.H101911" & " as tb1_H101911"
        Sql_Select_Set += ",tb1.H101912" & " as tb1_H101912"
        Sql_Select_Set += ",tb1.H101913" & " as tb1_H101913"
        Sql_Select_Set += ",tb1.H101914" & " as tb1_H101914"
        Sql_Select_Set += ",tb1.H101915" & " as tb1_H101915"
        ' tb2 repeats tb1's ten-group layout with H201 in place of H101 and tb2_ as the alias
        ' prefix, adding another 150 columns and no key columns.
        Sql_Select_Set += ",tb2.H201101" & " as tb2_H201101"
        Sql_Select_Set += ",tb2.H201102" & " as tb2_H201102"
        Sql_Select_Set += ",tb2.H201103" & " as tb2_H201103"
        Sql_Select_Set += ",tb2.H201104" & " as tb2_H201104"
        Sql_Select_Set += ",tb2.H201105" & " as tb2_H201105"
        Sql_Select_Set += ",tb2.H201106" & " as tb2_H201106"
        Sql_Select_Set += ",tb2.H201107" & " as tb2_H201107"
        Sql_Select_Set += ",tb2.H201108" & " as tb2_H201108"
        Sql_Select_Set += ",tb2.H201109" & " as tb2_H201109"
        Sql_Select_Set += ",tb2.H201110" & " as tb2_H201110"
        Sql_Select_Set += ",tb2.H201111" & " as tb2_H201111"
        Sql_Select_Set += ",tb2.H201112" & " as tb2_H201112"
        Sql_Select_Set += ",tb2.H201113" & " as tb2_H201113"
        Sql_Select_Set += ",tb2.H201114" & " as tb2_H201114"
        Sql_Select_Set += ",tb2.H201115" & " as tb2_H201115"
        Sql_Select_Set += ",tb2.H201201" & " as tb2_H201201"
        Sql_Select_Set += ",tb2.H201202" & " as tb2_H201202"
        Sql_Select_Set += ",tb2.H201203" & " as tb2_H201203"
        Sql_Select_Set += ",tb2.H201204" & " as tb2_H201204"
        Sql_Select_Set += ",tb2.H201205" & " as tb2_H201205"
        Sql_Select_Set += ",tb2.H201206" & " as tb2_H201206"
        Sql_Select_Set += ",tb2.H201207" & " as tb2_H201207"
        Sql_Select_Set += ",tb2.H201208" & " as tb2_H201208"
        Sql_Select_Set += ",tb2.H201209" & " as tb2_H201209"
        Sql_Select_Set += ",tb2.H201210" & " as tb2_H201210"
        Sql_Select_Set += ",tb2.H201211" & " as tb2_H201211"
        Sql_Select_Set += ",tb2.H201212" & " as tb2_H201212"
        Sql_Select_Set += ",tb2.H201213" & " as tb2_H201213"
        Sql_Select_Set += ",tb2.H201214" & " as tb2_H201214"
        Sql_Select_Set += ",tb2.H201215" & " as tb2_H201215"
        Sql_Select_Set += ",tb2.H201301" & " as tb2_H201301"
        Sql_Select_Set += ",tb2.H201302" & " as tb2_H201302"
        Sql_Select_Set += ",tb2.H201303" & " as tb2_H201303"
        Sql_Select_Set += ",tb2.H201304" & " as tb2_H201304"
        Sql_Select_Set += ",tb2.H201305" & " as tb2_H201305"
        Sql_Select_Set += ",tb2.H201306" & " as tb2_H201306"
        Sql_Select_Set += ",tb2.H201307" & " as tb2_H201307"
        Sql_Select_Set += ",tb2.H201308" & " as tb2_H201308"
        Sql_Select_Set += ",tb2.H201309" & " as tb2_H201309"
        Sql_Select_Set += ",tb2.H201310" & " as tb2_H201310"
        Sql_Select_Set += ",tb2.H201311" & " as tb2_H201311"
        Sql_Select_Set += ",tb2.H201312" & " as tb2_H201312"
        Sql_Select_Set += ",tb2.H201313" & " as tb2_H201313"
        Sql_Select_Set += ",tb2.H201314" & " as tb2_H201314"
        Sql_Select_Set += ",tb2.H201315" & " as tb2_H201315"
        Sql_Select_Set += ",tb2.H201401" & " as tb2_H201401"
        Sql_Select_Set += ",tb2.H201402" & " as tb2_H201402"
        Sql_Select_Set += ",tb2.H201403" & " as tb2_H201403"
        Sql_Select_Set += ",tb2.H201404" & " as tb2_H201404"
        Sql_Select_Set += ",tb2.H201405" & " as tb2_H201405"
        Sql_Select_Set += ",tb2.H201406" & " as tb2_H201406"
        Sql_Select_Set += ",tb2.H201407" & " as tb2_H201407"
        Sql_Select_Set += ",tb2.H201408" & " as tb2_H201408"
        Sql_Select_Set += ",tb2.H201409" & " as tb2_H201409"
        Sql_Select_Set += ",tb2.H201410" & " as tb2_H201410"
        Sql_Select_Set += ",tb2.H201411" & " as tb2_H201411"
        Sql_Select_Set += ",tb2.H201412" & " as tb2_H201412"
        Sql_Select_Set += ",tb2.H201413" & " as tb2_H201413"
        Sql_Select_Set += ",tb2.H201414" & " as tb2_H201414"
        Sql_Select_Set += ",tb2.H201415" & " as tb2_H201415"
        Sql_Select_Set += ",tb2.H201501" & " as tb2_H201501"
        Sql_Select_Set += ",tb2.H201502" & " as tb2_H201502"
        Sql_Select_Set += ",tb2.H201503" & " as tb2_H201503"
        Sql_Select_Set += ",tb2.H201504" & " as tb2_H201504"
        Sql_Select_Set += ",tb2.H201505" & " as tb2_H201505"
        Sql_Select_Set += ",tb2.H201506" & " as tb2_H201506"
        Sql_Select_Set += ",tb2.H201507" & " as tb2_H201507"
        Sql_Select_Set += ",tb2.H201508" & " as tb2_H201508"
        Sql_Select_Set += ",tb2.H201509" & " as tb2_H201509"
        Sql_Select_Set += ",tb2.H201510" & " as tb2_H201510"
        Sql_Select_Set += ",tb2.H201511" & " as tb2_H201511"
        Sql_Select_Set += ",tb2.H201512" & " as tb2_H201512"
        Sql_Select_Set += ",tb2.H201513" & " as tb2_H201513"
        Sql_Select_Set += ",tb2.H201514" & " as tb2_H201514"
        Sql_Select_Set += ",tb2.H201515" & " as tb2_H201515"
        Sql_Select_Set += ",tb2.H201601" & " as tb2_H201601"
        Sql_Select_Set += ",tb2.H201602" & " as tb2_H201602"
        Sql_Select_Set += ",tb2.H201603" & " as tb2_H201603"
        Sql_Select_Set += ",tb2.H201604" & " as tb2_H201604"
        Sql_Select_Set += ",tb2.H201605" & " as tb2_H201605"
        Sql_Select_Set += ",tb2.H201606" & " as tb2_H201606"
        Sql_Select_Set += ",tb2.H201607" & " as tb2_H201607"
        Sql_Select_Set += ",tb2.H201608" & " as tb2_H201608"
        Sql_Select_Set += ",tb2.H201609" & " as tb2_H201609"
        Sql_Select_Set += ",tb2.H201610" & " as tb2_H201610"
        Sql_Select_Set += ",tb2.H201611" & " as tb2_H201611"
        Sql_Select_Set += ",tb2.H201612" & " as tb2_H201612"
        Sql_Select_Set += ",tb2.H201613" & " as tb2_H201613"
        Sql_Select_Set += ",tb2.H201614" & " as tb2_H201614"
        Sql_Select_Set += ",tb2.H201615" & " as tb2_H201615"
        Sql_Select_Set += ",tb2.H201701" & " as tb2_H201701"
        Sql_Select_Set += ",tb2.H201702" & " as tb2_H201702"
        Sql_Select_Set += ",tb2.H201703" & " as tb2_H201703"
        Sql_Select_Set += ",tb2.H201704" & " as tb2_H201704"
        Sql_Select_Set += ",tb2.H201705" & " as tb2_H201705"
        Sql_Select_Set += ",tb2.H201706" & " as tb2_H201706"
        Sql_Select_Set += ",tb2.H201707" & " as tb2_H201707"
        Sql_Select_Set += ",tb2.H201708" & " as tb2_H201708"
        Sql_Select_Set += ",tb2.H201709" & " as tb2_H201709"
        Sql_Select_Set += ",tb2.H201710" & " as tb2_H201710"
        Sql_Select_Set += ",tb2.H201711" & " as tb2_H201711"
        Sql_Select_Set += ",tb2.H201712" & " as tb2_H201712"
        Sql_Select_Set += ",tb2.H201713" & " as tb2_H201713"
        Sql_Select_Set += ",tb2.H201714" & " as tb2_H201714"
        Sql_Select_Set += ",tb2.H201715" & " as tb2_H201715"
        Sql_Select_Set += ",tb2.H201801" & " as tb2_H201801"
        Sql_Select_Set += ",tb2.H201802" & " as tb2_H201802"
        Sql_Select_Set += ",tb2.H201803" & " as tb2_H201803"
        Sql_Select_Set += ",tb2.H201804" & " as tb2_H201804"
        Sql_Select_Set += ",tb2.H201805" & " as tb2_H201805"
        Sql_Select_Set += ",tb2.H201806" & " as tb2_H201806"
        Sql_Select_Set += ",tb2.H201807" & " as tb2_H201807"
        Sql_Select_Set += ",tb2.H201808" & " as tb2_H201808"
        Sql_Select_Set += ",tb2.H201809" & " as tb2_H201809"
        Sql_Select_Set += ",tb2.H201810" & " as tb2_H201810"
        Sql_Select_Set += ",tb2.H201811" & " as tb2_H201811"
        Sql_Select_Set += ",tb2.H201812" & " as tb2_H201812"
        Sql_Select_Set += ",tb2.H201813" & " as tb2_H201813"
        Sql_Select_Set += ",tb2.H201814" & " as tb2_H201814"
        Sql_Select_Set += ",tb2.H201815" & " as tb2_H201815"
        ' tb2's group 0 also comes after group 8, in the same position as in tb1.
        Sql_Select_Set += ",tb2.H201001" & " as tb2_H201001"
        Sql_Select_Set += ",tb2.H201002" & " as tb2_H201002"
        Sql_Select_Set += ",tb2.H201003" & " as tb2_H201003"
        Sql_Select_Set += ",tb2.H201004" & " as tb2_H201004"
        Sql_Select_Set += ",tb2.H201005" & " as tb2_H201005"
        Sql_Select_Set += ",tb2.H201006" & " as tb2_H201006"
        Sql_Select_Set += ",tb2.H201007" & " as tb2_H201007"
        Sql_Select_Set += ",tb2.H201008" & " as tb2_H201008"
        Sql_Select_Set += ",tb2.H201009" & " as tb2_H201009"
        Sql_Select_Set += ",tb2.H201010" & " as tb2_H201010"
        Sql_Select_Set += ",tb2.H201011" & " as tb2_H201011"
        Sql_Select_Set += ",tb2.H201012" & " as tb2_H201012"
        Sql_Select_Set += ",tb2.H201013" & " as tb2_H201013"
        Sql_Select_Set += ",tb2.H201014" & " as tb2_H201014"
        Sql_Select_Set += ",tb2.H201015" & " as tb2_H201015"
        Sql_Select_Set += ",tb2.H201901" & " as tb2_H201901"
        Sql_Select_Set += ",tb2.H201902" & " as tb2_H201902"
        Sql_Select_Set += ",tb2.H201903" & " as tb2_H201903"
        Sql_Select_Set += ",tb2.H201904" & " as tb2_H201904"
        Sql_Select_Set += ",tb2.H201905" & " as tb2_H201905"
        Sql_Select_Set += ",tb2.H201906" & " as tb2_H201906"
        Sql_Select_Set += ",tb2.H201907" & " as tb2_H201907"
        Sql_Select_Set += ",tb2.H201908" & " as tb2_H201908"
        Sql_Select_Set += ",tb2.H201909" & " as tb2_H201909"
        Sql_Select_Set += ",tb2.H201910" & " as tb2_H201910"
        Sql_Select_Set += ",tb2.H201911" & " as tb2_H201911"
        Sql_Select_Set += ",tb2.H201912" & " as tb2_H201912"
        Sql_Select_Set += ",tb2.H201913" & " as tb2_H201913"
        Sql_Select_Set += ",tb2.H201914" & " as tb2_H201914"
        Sql_Select_Set += ",tb2.H201915" & " as tb2_H201915"
        ' tb3 and tb4 list groups 1 to 5, 7, 8, 0 and 9; unlike tb1 and tb2, they have no 6 block.
        Sql_Select_Set += ",tb3.H301101" & " as tb3_H301101"
        Sql_Select_Set += ",tb3.H301102" & " as tb3_H301102"
        Sql_Select_Set += ",tb3.H301103" & " as tb3_H301103"
        Sql_Select_Set += ",tb3.H301104" & " as tb3_H301104"
        Sql_Select_Set += ",tb3.H301105" & " as tb3_H301105"
        Sql_Select_Set += ",tb3.H301106" & " as tb3_H301106"
        Sql_Select_Set += ",tb3.H301107" & " as tb3_H301107"
        Sql_Select_Set += ",tb3.H301108" & " as tb3_H301108"
        Sql_Select_Set += ",tb3.H301109" & " as tb3_H301109"
        Sql_Select_Set += ",tb3.H301110" & " as tb3_H301110"
        Sql_Select_Set += ",tb3.H301111" & " as tb3_H301111"
        Sql_Select_Set += ",tb3.H301112" & " as tb3_H301112"
        Sql_Select_Set += ",tb3.H301113" & " as tb3_H301113"
        Sql_Select_Set += ",tb3.H301114" & " as tb3_H301114"
        Sql_Select_Set += ",tb3.H301115" & " as tb3_H301115"
        Sql_Select_Set += ",tb3.H301201" & " as tb3_H301201"
        Sql_Select_Set += ",tb3.H301202" & " as tb3_H301202"
        Sql_Select_Set += ",tb3.H301203" & " as tb3_H301203"
        Sql_Select_Set += ",tb3.H301204" & " as tb3_H301204"
        Sql_Select_Set += ",tb3.H301205" & " as tb3_H301205"
        Sql_Select_Set += ",tb3.H301206" & " as tb3_H301206"
        Sql_Select_Set += ",tb3.H301207" & " as tb3_H301207"
        Sql_Select_Set += ",tb3.H301208" & " as tb3_H301208"
        Sql_Select_Set += ",tb3.H301209" & " as tb3_H301209"
        Sql_Select_Set += ",tb3.H301210" & " as tb3_H301210"
        Sql_Select_Set += ",tb3.H301211" & " as tb3_H301211"
        Sql_Select_Set += ",tb3.H301212" & " as tb3_H301212"
        Sql_Select_Set += ",tb3.H301213" & " as tb3_H301213"
        Sql_Select_Set += ",tb3.H301214" & " as tb3_H301214"
        Sql_Select_Set += ",tb3.H301215" & " as tb3_H301215"
        Sql_Select_Set += ",tb3.H301301" & " as tb3_H301301"
        Sql_Select_Set += ",tb3.H301302" & " as tb3_H301302"
        Sql_Select_Set += ",tb3.H301303" & " as tb3_H301303"
        Sql_Select_Set += ",tb3.H301304" & " as tb3_H301304"
        Sql_Select_Set += ",tb3.H301305" & " as tb3_H301305"
        Sql_Select_Set += ",tb3.H301306" & " as tb3_H301306"
        Sql_Select_Set += ",tb3.H301307" & " as tb3_H301307"
        Sql_Select_Set += ",tb3.H301308" & " as tb3_H301308"
        Sql_Select_Set += ",tb3.H301309" & " as tb3_H301309"
        Sql_Select_Set += ",tb3.H301310" & " as tb3_H301310"
        Sql_Select_Set += ",tb3.H301311" & " as tb3_H301311"
        Sql_Select_Set += ",tb3.H301312" & " as tb3_H301312"
        Sql_Select_Set += ",tb3.H301313" & " as tb3_H301313"
        Sql_Select_Set += ",tb3.H301314" & " as tb3_H301314"
        Sql_Select_Set += ",tb3.H301315" & " as tb3_H301315"
        Sql_Select_Set += ",tb3.H301401" & " as tb3_H301401"
        Sql_Select_Set += ",tb3.H301402" & " as tb3_H301402"
        Sql_Select_Set += ",tb3.H301403" & " as tb3_H301403"
        Sql_Select_Set += ",tb3.H301404" & " as tb3_H301404"
        Sql_Select_Set += ",tb3.H301405" & " as tb3_H301405"
        Sql_Select_Set += ",tb3.H301406" & " as tb3_H301406"
        Sql_Select_Set += ",tb3.H301407" & " as tb3_H301407"
        Sql_Select_Set += ",tb3.H301408" & " as tb3_H301408"
        Sql_Select_Set += ",tb3.H301409" & " as tb3_H301409"
        Sql_Select_Set += ",tb3.H301410" & " as tb3_H301410"
        Sql_Select_Set += ",tb3.H301411" & " as tb3_H301411"
        Sql_Select_Set += ",tb3.H301412" & " as tb3_H301412"
        Sql_Select_Set += ",tb3.H301413" & " as tb3_H301413"
        Sql_Select_Set += ",tb3.H301414" & " as tb3_H301414"
        Sql_Select_Set += ",tb3.H301415" & " as tb3_H301415"
        Sql_Select_Set += ",tb3.H301501" & " as tb3_H301501"
        Sql_Select_Set += ",tb3.H301502" & " as tb3_H301502"
        Sql_Select_Set += ",tb3.H301503" & " as tb3_H301503"
        Sql_Select_Set += ",tb3.H301504" & " as tb3_H301504"
        Sql_Select_Set += ",tb3.H301505" & " as tb3_H301505"
        Sql_Select_Set += ",tb3.H301506" & " as tb3_H301506"
        Sql_Select_Set += ",tb3.H301507" & " as tb3_H301507"
        Sql_Select_Set += ",tb3.H301508" & " as tb3_H301508"
        Sql_Select_Set += ",tb3.H301509" & " as tb3_H301509"
        Sql_Select_Set += ",tb3.H301510" & " as tb3_H301510"
        Sql_Select_Set += ",tb3.H301511" & " as tb3_H301511"
        Sql_Select_Set += ",tb3.H301512" & " as tb3_H301512"
        Sql_Select_Set += ",tb3.H301513" & " as tb3_H301513"
        Sql_Select_Set += ",tb3.H301514" & " as tb3_H301514"
        Sql_Select_Set += ",tb3.H301515" & " as tb3_H301515"
        ' tb3 goes straight from H301515 to H301701, so its block holds 135 data columns: nine
        ' groups of fifteen.
        Sql_Select_Set += ",tb3.H301701" & " as tb3_H301701"
        Sql_Select_Set += ",tb3.H301702" & " as tb3_H301702"
        Sql_Select_Set += ",tb3.H301703" & " as tb3_H301703"
        Sql_Select_Set += ",tb3.H301704" & " as tb3_H301704"
        Sql_Select_Set += ",tb3.H301705" & " as tb3_H301705"
        Sql_Select_Set += ",tb3.H301706" & " as tb3_H301706"
        Sql_Select_Set += ",tb3.H301707" & " as tb3_H301707"
        Sql_Select_Set += ",tb3.H301708" & " as tb3_H301708"
        Sql_Select_Set += ",tb3.H301709" & " as tb3_H301709"
        Sql_Select_Set += ",tb3.H301710" & " as tb3_H301710"
        Sql_Select_Set += ",tb3.H301711" & " as tb3_H301711"
        Sql_Select_Set += ",tb3.H301712" & " as tb3_H301712"
        Sql_Select_Set += ",tb3.H301713" & " as tb3_H301713"
        Sql_Select_Set += ",tb3.H301714" & " as tb3_H301714"
        Sql_Select_Set += ",tb3.H301715" & " as tb3_H301715"
        Sql_Select_Set += ",tb3.H301801" & " as tb3_H301801"
        Sql_Select_Set += ",tb3.H301802" & " as tb3_H301802"
        Sql_Select_Set += ",tb3.H301803" & " as tb3_H301803"
        Sql_Select_Set += ",tb3.H301804" & " as tb3_H301804"
        Sql_Select_Set += ",tb3.H301805" & " as tb3_H301805"
        Sql_Select_Set += ",tb3.H301806" & " as tb3_H301806"
        Sql_Select_Set += ",tb3.H301807" & " as tb3_H301807"
        Sql_Select_Set += ",tb3.H301808" & " as tb3_H301808"
        Sql_Select_Set += ",tb3.H301809" & " as tb3_H301809"
        Sql_Select_Set += ",tb3.H301810" & " as tb3_H301810"
        Sql_Select_Set += ",tb3.H301811" & " as tb3_H301811"
        Sql_Select_Set += ",tb3.H301812" & " as tb3_H301812"
        Sql_Select_Set += ",tb3.H301813" & " as tb3_H301813"
        Sql_Select_Set += ",tb3.H301814" & " as tb3_H301814"
        Sql_Select_Set += ",tb3.H301815" & " as tb3_H301815"
        ' As in tb1 and tb2, group 0 of tb3 follows group 8 and comes before group 9.
        Sql_Select_Set += ",tb3.H301001" & " as tb3_H301001"
        Sql_Select_Set += ",tb3.H301002" & " as tb3_H301002"
        Sql_Select_Set += ",tb3.H301003" & " as tb3_H301003"
        Sql_Select_Set += ",tb3.H301004" & " as tb3_H301004"
        Sql_Select_Set += ",tb3.H301005" & " as tb3_H301005"
        Sql_Select_Set += ",tb3.H301006" & " as tb3_H301006"
        Sql_Select_Set += ",tb3.H301007" & " as tb3_H301007"
        Sql_Select_Set += ",tb3.H301008" & " as tb3_H301008"
        Sql_Select_Set += ",tb3.H301009" & " as tb3_H301009"
        Sql_Select_Set += ",tb3.H301010" & " as tb3_H301010"
        Sql_Select_Set += ",tb3.H301011" & " as tb3_H301011"
        Sql_Select_Set += ",tb3.H301012" & " as tb3_H301012"
        Sql_Select_Set += ",tb3.H301013" & " as tb3_H301013"
        Sql_Select_Set += ",tb3.H301014" & " as tb3_H301014"
        Sql_Select_Set += ",tb3.H301015" & " as tb3_H301015"
        Sql_Select_Set += ",tb3.H301901" & " as tb3_H301901"
        Sql_Select_Set += ",tb3.H301902" & " as tb3_H301902"
        Sql_Select_Set += ",tb3.H301903" & " as tb3_H301903"
        Sql_Select_Set += ",tb3.H301904" & " as tb3_H301904"
        Sql_Select_Set += ",tb3.H301905" & " as tb3_H301905"
        Sql_Select_Set += ",tb3.H301906" & " as tb3_H301906"
        Sql_Select_Set += ",tb3.H301907" & " as tb3_H301907"
        Sql_Select_Set += ",tb3.H301908" & " as tb3_H301908"
        Sql_Select_Set += ",tb3.H301909" & " as tb3_H301909"
        Sql_Select_Set += ",tb3.H301910" & " as tb3_H301910"
        Sql_Select_Set += ",tb3.H301911" & " as tb3_H301911"
        Sql_Select_Set += ",tb3.H301912" & " as tb3_H301912"
        Sql_Select_Set += ",tb3.H301913" & " as tb3_H301913"
        Sql_Select_Set += ",tb3.H301914" & " as tb3_H301914"
        Sql_Select_Set += ",tb3.H301915" & " as tb3_H301915"
        ' tb4 uses the same nine-group layout as tb3, with H401 names and the tb4_ prefix, for
        ' another 135 columns.
        Sql_Select_Set += ",tb4.H401101" & " as tb4_H401101"
        Sql_Select_Set += ",tb4.H401102" & " as tb4_H401102"
        Sql_Select_Set += ",tb4.H401103" & " as tb4_H401103"
        Sql_Select_Set += ",tb4.H401104" & " as tb4_H401104"
        Sql_Select_Set += ",tb4.H401105" & " as tb4_H401105"
        Sql_Select_Set += ",tb4.H401106" & " as tb4_H401106"
        Sql_Select_Set += ",tb4.H401107" & " as tb4_H401107"
        Sql_Select_Set += ",tb4.H401108" & " as tb4_H401108"
        Sql_Select_Set += ",tb4.H401109" & " as tb4_H401109"
        Sql_Select_Set += ",tb4.H401110" & " as tb4_H401110"
        Sql_Select_Set += ",tb4.H401111" & " as tb4_H401111"
        Sql_Select_Set += ",tb4.H401112" & " as tb4_H401112"
        Sql_Select_Set += ",tb4.H401113" & " as tb4_H401113"
        Sql_Select_Set += ",tb4.H401114" & " as tb4_H401114"
        Sql_Select_Set += ",tb4.H401115" & " as tb4_H401115"
        Sql_Select_Set += ",tb4.H401201" & " as tb4_H401201"
        Sql_Select_Set += ",tb4.H401202" & " as tb4_H401202"
        Sql_Select_Set += ",tb4.H401203" & " as tb4_H401203"
        Sql_Select_Set += ",tb4.H401204" & " as tb4_H401204"
        Sql_Select_Set += ",tb4.H401205" & " as tb4_H401205"
        Sql_Select_Set += ",tb4.H401206" & " as tb4_H401206"
        Sql_Select_Set += ",tb4.H401207" & " as tb4_H401207"
        Sql_Select_Set += ",tb4.H401208" & " as tb4_H401208"
        Sql_Select_Set += ",tb4.H401209" & " as tb4_H401209"
        Sql_Select_Set += ",tb4.H401210" & " as tb4_H401210"
        Sql_Select_Set += ",tb4.H401211" & " as tb4_H401211"
        Sql_Select_Set += ",tb4.H401212" & " as tb4_H401212"
        Sql_Select_Set += ",tb4.H401213" & " as tb4_H401213"
        Sql_Select_Set += ",tb4.H401214" & " as tb4_H401214"
        Sql_Select_Set += ",tb4.H401215" & " as tb4_H401215"
        Sql_Select_Set += ",tb4.H401301" & " as tb4_H401301"
        Sql_Select_Set += ",tb4.H401302" & " as tb4_H401302"
        Sql_Select_Set += ",tb4.H401303" & " as tb4_H401303"
        Sql_Select_Set += ",tb4.H401304" & " as tb4_H401304"
        Sql_Select_Set += ",tb4.H401305" & " as tb4_H401305"
        Sql_Select_Set += ",tb4.H401306" & " as tb4_H401306"
        Sql_Select_Set += ",tb4.H401307" & " as tb4_H401307"
        Sql_Select_Set += ",tb4.H401308" & " as tb4_H401308"
        Sql_Select_Set += ",tb4.H401309" & " as tb4_H401309"
        Sql_Select_Set += ",tb4.H401310" & " as tb4_H401310"
        Sql_Select_Set += ",tb4.H401311" & " as tb4_H401311"
        Sql_Select_Set += ",tb4.H401312" & " as tb4_H401312"
        Sql_Select_Set += ",tb4.H401313" & " as tb4_H401313"
        Sql_Select_Set += ",tb4.H401314" & " as tb4_H401314"
        Sql_Select_Set += ",tb4.H401315" & " as tb4_H401315"
        Sql_Select_Set += ",tb4.H401401" & " as tb4_H401401"
        Sql_Select_Set += ",tb4.H401402" & " as tb4_H401402"
        Sql_Select_Set += ",tb4.H401403" & " as tb4_H401403"
        Sql_Select_Set += ",tb4.H401404" & " as tb4_H401404"
        Sql_Select_Set += ",tb4.H401405" & " as tb4_H401405"
        Sql_Select_Set += ",tb4.H401406" & " as tb4_H401406"
        Sql_Select_Set += ",tb4.H401407" & " as tb4_H401407"
        Sql_Select_Set += ",tb4.H401408" & " as tb4_H401408"
        Sql_Select_Set += ",tb4.H401409" & " as tb4_H401409"
        Sql_Select_Set += ",tb4.H401410" & " as tb4_H401410"
        Sql_Select_Set += ",tb4.H401411" & " as tb4_H401411"
        Sql_Select_Set += ",tb4.H401412" & " as tb4_H401412"
        Sql_Select_Set += ",tb4.H401413" & " as tb4_H401413"
        Sql_Select_Set += ",tb4.H401414" & " as tb4_H401414"
        Sql_Select_Set += ",tb4.H401415" & " as tb4_H401415"
        Sql_Select_Set += ",tb4.H401501" & " as tb4_H401501"
        Sql_Select_Set += ",tb4.H401502" & " as tb4_H401502"
        Sql_Select_Set += ",tb4.H401503" & " as tb4_H401503"
        Sql_Select_Set += ",tb4.H401504" & " as tb4_H401504"
        Sql_Select_Set += ",tb4.H401505" & " as tb4_H401505"
        Sql_Select_Set += ",tb4.H401506" & " as tb4_H401506"
        Sql_Select_Set += ",tb4.H401507" & " as tb4_H401507"
        Sql_Select_Set += ",tb4.H401508" & " as tb4_H401508"
        Sql_Select_Set += ",tb4.H401509" & " as tb4_H401509"
        Sql_Select_Set += ",tb4.H401510" & " as tb4_H401510"
        Sql_Select_Set += ",tb4.H401511" & " as tb4_H401511"
        Sql_Select_Set += ",tb4.H401512" & " as tb4_H401512"
        Sql_Select_Set += ",tb4.H401513" & " as tb4_H401513"
        Sql_Select_Set += ",tb4.H401514" & " as tb4_H401514"
        Sql_Select_Set += ",tb4.H401515" & " as tb4_H401515"
        Sql_Select_Set += ",tb4.H401701" & " as tb4_H401701"
        Sql_Select_Set += ",tb4.H401702" & " as tb4_H401702"
        Sql_Select_Set += ",tb4.H401703" & " as tb4_H401703"
        Sql_Select_Set += ",tb4.H401704" & " as tb4_H401704"
        Sql_Select_Set += ",tb4.H401705" & " as tb4_H401705"
        Sql_Select_Set += ",tb4.H401706" & " as tb4_H401706"
        Sql_Select_Set += ",tb4.H401707" & " as tb4_H401707"
        Sql_Select_Set += ",tb4.H401708" & " as tb4_H401708"
        Sql_Select_Set += ",tb4.H401709" & " as tb4_H401709"
        Sql_Select_Set += ",tb4.H401710" & " as tb4_H401710"
        Sql_Select_Set += ",tb4.H401711" & " as tb4_H401711"
        Sql_Select_Set += ",tb4.H401712" & " as tb4_H401712"
        Sql_Select_Set += ",tb4.H401713" & " as tb4_H401713"
        Sql_Select_Set += ",tb4.H401714" & " as tb4_H401714"
        Sql_Select_Set += ",tb4.H401715" & " as tb4_H401715"
        Sql_Select_Set += ",tb4.H401801" & " as tb4_H401801"
        Sql_Select_Set += ",tb4.H401802" & " as tb4_H401802"
        Sql_Select_Set += ",tb4.H401803" & " as tb4_H401803"
        Sql_Select_Set += ",tb4.H401804" & " as tb4_H401804"
        Sql_Select_Set += ",tb4.H401805" & " as tb4_H401805"
        Sql_Select_Set += ",tb4.H401806" & " as tb4_H401806"
        Sql_Select_Set += ",tb4.H401807" & " as tb4_H401807"
        Sql_Select_Set += ",tb4.H401808" & " as tb4_H401808"
        Sql_Select_Set += ",tb4.H401809" & " as tb4_H401809"
        Sql_Select_Set += ",tb4.H401810" & " as tb4_H401810"
        Sql_Select_Set += ",tb4.H401811" & " as tb4_H401811"
        Sql_Select_Set += ",tb4.H401812" & " as tb4_H401812"
        Sql_Select_Set += ",tb4.H401813" & " as tb4_H401813"
        Sql_Select_Set += ",tb4.H401814" & " as tb4_H401814"
        Sql_Select_Set += ",tb4.H401815" & " as tb4_H401815"
        Sql_Select_Set += ",tb4.H401001" & " as tb4_H401001"
        Sql_Select_Set += ",tb4.H401002" & " as tb4_H401002"
        Sql_Select_Set += ",tb4.H401003" & " as tb4_H401003"
        Sql_Select_Set += ",tb4.H401004" & " as tb4_H401004"
        Sql_Select_Set += ",tb4.H401005" & " as tb4_H401005"
        Sql_Select_Set += ",tb4.H401006" & " as tb4_H401006"
        Sql_Select_Set += ",tb4.H401007" & " as tb4_H401007"
        Sql_Select_Set += ",tb4.H401008" & " as tb4_H401008"
        Sql_Select_Set += ",tb4.H401009" & " as tb4_H401009"
        Sql_Select_Set += ",tb4.H401010" & " as tb4_H401010"
        Sql_Select_Set += ",tb4.H401011" & " as tb4_H401011"
        Sql_Select_Set += ",tb4.H401012" & " as tb4_H401012"
        Sql_Select_Set += ",tb4.H401013" & " as tb4_H401013"
        Sql_Select_Set += ",tb4.H401014" & " as tb4_H401014"
        Sql_Select_Set += ",tb4.H401015" & " as tb4_H401015"
        Sql_Select_Set += ",tb4.H401901" & " as tb4_H401901"
        Sql_Select_Set += ",tb4.H401902" & " as tb4_H401902"
        Sql_Select_Set += ",tb4.H401903" & " as tb4_H401903"
        Sql_Select_Set += ",tb4.H401904" & " as tb4_H401904"
        Sql_Select_Set += ",tb4.H401905" & " as tb4_H401905"
        Sql_Select_Set += ",tb4.H401906" & " as tb4_H401906"
        Sql_Select_Set += ",tb4.H401907" & " as tb4_H401907"
        Sql_Select_Set += ",tb4.H401908" & " as tb4_H401908"
        Sql_Select_Set += ",tb4.H401909" & " as tb4_H401909"
        Sql_Select_Set += ",tb4.H401910" & " as tb4_H401910"
        Sql_Select_Set += ",tb4.H401911" & " as tb4_H401911"
        Sql_Select_Set += ",tb4.H401912" & " as tb4_H401912"
        Sql_Select_Set += ",tb4.H401913" & " as tb4_H401913"
        Sql_Select_Set += ",tb4.H401914" & " as tb4_H401914"
        ' This is the last table column. The HENY09F22 values follow, each appended with its own
        ' leading comma like the lines above.
        Sql_Select_Set += ",tb4.H401915" & " as tb4_H401915"

        ' Each HENY09F22 value is a correlated scalar subquery on the same NENDO, TCD and HCD as
        ' tb1. No matching row gives NULL without dropping the insurer. More than one matching row
        ' makes the database reject the whole query, so that key must be unique in HENY09F22. The
        ' list skips the 07 suffix in every group and has no H3506.
        Sql_Select_Set += ",(select H1501 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1501"
        ' Each subquery repeats the same three-key match. Its alias is the bare column name, here
        ' H1502, without a table prefix, and no table column above uses that name.
        Sql_Select_Set += ",(select H1502 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1502"
        Sql_Select_Set += ",(select H1503 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1503"
        Sql_Select_Set += ",(select H1504 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1504"
        Sql_Select_Set += ",(select H1505 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1505"
        Sql_Select_Set += ",(select H1506 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1506"
        Sql_Select_Set += ",(select H1508 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1508"
        Sql_Select_Set += ",(select H1509 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H1509"
        ' The H25 block has the same eight suffixes as H15: 01 to 06, 08 and 09.
        Sql_Select_Set += ",(select H2501 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2501"
        Sql_Select_Set += ",(select H2502 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2502"
        Sql_Select_Set += ",(select H2503 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2503"
        Sql_Select_Set += ",(select H2504 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2504"
        Sql_Select_Set += ",(select H2505 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2505"
        Sql_Select_Set += ",(select H2506 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2506"
        Sql_Select_Set += ",(select H2508 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2508"
        Sql_Select_Set += ",(select H2509 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H2509"
        ' The H35 block has seven entries: 01 to 05, 08 and 09.
        Sql_Select_Set += ",(select H3501 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3501"
        Sql_Select_Set += ",(select H3502 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3502"
        Sql_Select_Set += ",(select H3503 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3503"
        Sql_Select_Set += ",(select H3504 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3504"
        Sql_Select_Set += ",(select H3505 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3505"
        Sql_Select_Set += ",(select H3508 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3508"
        Sql_Select_Set += ",(select H3509 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H3509"
        ' The H45 block also has seven entries, 01 to 05, 08 and 09, and contains no H4506.
        Sql_Select_Set += ",(select H4501 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4501"
        Sql_Select_Set += ",(select H4502 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4502"
        Sql_Select_Set += ",(select H4503 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4503"
        Sql_Select_Set += ",(select H4504 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4504"
        Sql_Select_Set += ",(select H4505 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4505"
        Sql_Select_Set += ",(select H4508 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4508"
        Sql_Select_Set += ",(select H4509 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H4509"
        ' H0151 is the only HENY09F22 value outside the H15 to H45 blocks and is the 31st
        ' subquery. Like the others, it is NULL when HENY09F22 has no row for the insurer's keys.
        Sql_Select_Set += ",(select H0151 from HENY09F22 where  NENDO=tb1.NENDO " & _
                                                    " and  TCD=tb1.TCD " & _
                                                    " and  HCD=tb1.HCD" & ")" & " as H0151"

        ' These are four era labels for the fiscal year minus two through plus one; 2020/01/01
        ' gives dates in 2018, 2019, 2020 and 2021. Spaces are stripped from GetWareki's text, and
        ' each label is a constant column repeated on every row.
        Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "'" & " as Wareki02"
        ' DateAdd with "yyyy" keeps the month and day, so a fiscal year of 2021/01/01 gives
        ' 2020/01/01 here. Replace removes only ordinary spaces, so any other whitespace in
        ' GetWareki's text stays in the label.
        Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "'" & " as Wareki01"
        ' This label is taken from the stored fiscal-year date itself. Unlike gm1, it gets no
        ' five-month shift when the year is 2019/01/01.
        Sql_Select_Set += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "'" & " as Wareki"
        ' Wareki1 is the year after the fiscal year; 2020/01/01 passes 2021/01/01 to GetWareki.
        ' Each label is placed between single quotes as a string literal in the SELECT list.
        Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "'" & " as Wareki1"


        '保険者マスタ
        Sql_Select_Set += ", hm1.TNM" & " as hm1_TNM"
        ' hm1 is joined on TCD and HCD only, not on NENDO, so the same master row serves every
        ' fiscal year. When no insurer master row matches, hm1_TNM, hm1_HNM and hm1_hcd are all
        ' NULL: the CASE finds NULL > 0 false and to_char of NULL gives NULL.
        Sql_Select_Set += ", hm1.HNM" & " as hm1_HNM"

        '都道府県ﾏｽﾀ
        Sql_Select_Set += ", tm1.TNM" & " as tm1_TNM"

        ' A positive oldhcd is shown in place of hcd; zero, a negative value or NULL falls through
        ' to hcd. FM000 pads to three digits without the leading sign space, so oldhcd 12 gives
        ' "012" and oldhcd 0 with hcd 7 gives "007".
        Sql_Select_Set += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"


        '状況F
        Sql_Select_Set += ", jm1.印刷F" & " as jm1_印刷F"
        ' The check date is passed as stored, while the check time is turned into HH24:MI:SS text,
        ' such as 09:05:30.
        Sql_Select_Set += ", jm1.ﾁｪｯｸ日付" & " as jm1_ﾁｪｯｸ日付"
        ' When no status row matches, to_char receives NULL and returns NULL. jm1_印刷F and
        ' jm1_ﾁｪｯｸ日付 are NULL in that case too.
        Sql_Select_Set += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS')" & " as jm1_ﾁｪｯｸ時間"

        '元号マスタ
        Sql_Select_Set += ", gm1.GENGO" & " as gm1_GENGO"
        ' gm1 comes from the fiscal-year date, gm2 from the submission month and gm3 from stuki.
        ' Each pair gives an era name and the date that era starts.
        Sql_Select_Set += ", gm1.SDATE" & " as gm1_SDATE"
        ' gm2 is looked up from the submission month: gﾈﾝｹﾞﾂ 2019/04/01 becomes 20190401 for the
        ' range test in its join.
        Sql_Select_Set += ", gm2.GENGO" & " as gm2_GENGO"
        Sql_Select_Set += ", gm2.SDATE" & " as gm2_SDATE"
        ' gm3 pairs with stuki, so for insurers stepped back three months the era is judged at
        ' that earlier date. A submission month of 2019/07/01 with insurer 5 checks 20190401.
        Sql_Select_Set += ", gm3.GENGO" & " as gm3_GENGO"
        Sql_Select_Set += ", gm3.SDATE" & " as gm3_SDATE"

        '表示年月
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki goes to the report as the text column stuki, in the default string form of a Date.
        ' The same value also selects the era row gm3 further down.
        Sql_Select_Set += ",'" & stuki & "'" & " as stuki"

        ' tb1 drives the query: the WHERE filters on its NENDO and TCD, and tb2 to tb4 are
        ' inner-joined to it on NENDO, TCD and HCD. An insurer is printed only when it has a row
        ' in all four tables for the year. A missing row in any one of them drops the insurer from
        ' the PDF instead of showing blanks.
        Sql_Select_Set += " from HENYFINP12 as tb1"

        'JOIN
        Sql_Select_Set += " inner join HENYFINP22 as tb2 on" & _
                                              " tb1.NENDO" & _
                                              " = " & _
                                              " tb2.NENDO" & _
                                              " and" & _
                                              " tb1.TCD" & _
                                              " = " & _
                                              " tb2.TCD" & _
                                              " and" & _
                                              " tb1.HCD" & _
                                              " = " & _
                                              " tb2.HCD"

        ' Like tb2, tb3 is matched on all three keys. If HENYFINP32 held two rows with the same
        ' keys, each tb1 row would be repeated once per match, and the same holds for tb4.
        Sql_Select_Set += " inner join HENYFINP32 as tb3 on" & _
                                              " tb1.NENDO" & _
                                              " = " & _
                                              " tb3.NENDO" & _
                                              " and" & _
                                              " tb1.TCD" & _
                                              " = " & _
                                              " tb3.TCD" & _
                                              " and" & _
                                              " tb1.HCD" & _
                                              " = " & _
                                              " tb3.HCD"

        ' tb4 is the last inner join; the masters after it are left-joined. A missing insurer,
        ' prefecture or status row leaves those columns NULL but keeps the data row, while
        ' duplicate master rows for the same keys repeat it. Only status rows with DIV 'H' are
        ' matched.
        Sql_Select_Set += " inner join HENYFINP42 as tb4 on" & _
                                              " tb1.NENDO" & _
                                              " = " & _
                                              " tb4.NENDO" & _
                                              " and" & _
                                              " tb1.TCD" & _
                                              " = " & _
                                              " tb4.TCD" & _
                                              " and" & _
                                              " tb1.HCD" & _
                                              " = " & _
                                              " tb4.HCD"

        '保険者マスタ
        Sql_Select_Set += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " & _
                                                                                                    " hm1.HCD = tb1.HCD"

        '都道府県ﾏｽﾀ
        Sql_Select_Set += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '状況F
        Sql_Select_Set += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '元号マスタ(SDATE ≦ 基準日 ≦ EDATE)
        '2019年度分は特例として5か月後の日付で元号を判定する
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' Only a fiscal year held exactly as 2019/01/01 takes this branch; any other day in
            ' 2019 goes to the Else. Adding five months gives 20190601, so gm1 is the era covering
            ' 1 June 2019 rather than 1 January. SDATE and EDATE are compared as yyyyMMdd text,
            ' whose character order matches date order.
            Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Every other year looks up the era at the stored fiscal-year date itself; 2020/01/01
            ' gives 20200101. If no GENGO row spans that date, the gm1 columns come back NULL. If
            ' two rows overlap it, each insurer row is repeated once per match, and the same holds
            ' for gm2 and gm3.
            Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 uses the submission month rather than the fiscal year, so gm2 can name a different
        ' era than gm1 when the two dates fall on either side of an era start.
        Sql_Select_Set += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        '元号マスタ(表示年月基準日)
        Sql_Select_Set += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        'WHERE
        Sql_Select_Set += "  where tb1.NENDO" & _
                                        " =  '" & gﾈﾝﾄﾞ & "' " & _
                                        " and " & _
                                        " tb1.TCD" & _
                                        " =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        'ORDER BY
        Sql_Select_Set += " ORDER BY tb1.hcd "

        ' The result holds one row per tb1 row of the user's prefecture for the fiscal year,
        ' sorted by hcd, and the report receives the rows in that order.
        Sql_Select_Set += ";"

        ' The fiscal year goes into the WHERE as a quoted literal made by VB's default
        ' Date-to-String conversion, while the GENGO joins format their dates explicitly as
        ' yyyyMMdd. The prefecture goes in unquoted through Integer.ToString, so 13 gives tb1.TCD
        ' = 13. The text ends with a semicolon.
        Return Sql_Select_Set

    End Function
    '=========================================================================================
    ' [ 機能 ]
    ' 　　メッセージボックス表示処理
    ' [ 解説 ]
    ' 
    ' [ 引数 ]
    '   pMsg1  As String     表示メッセージ(1)
    '   pMsg2  As String     表示メッセージ(2)
    '
    ' [ 戻値 ]
    '   なし
    '=========================================================================================
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)


        ' The script is written into the response during Page_Load, ahead of the page's rendered
        ' markup. The "\n" is a JavaScript escape inside the alert string, so pMsg1 and pMsg2
        ' appear on two lines.
        Dim strmsg As String

        ' The whole alert is built as one string and sent with the single Response.Write below.
        strmsg = "<script language=javascript>"
        ' JavaScriptStringEncode turns quotes, backslashes and line breaks in each message into
        ' escape sequences. An exception message containing an apostrophe therefore cannot end the
        ' alert's single-quoted string early. An empty pMsg2 shows "Page_Load" followed by an
        ' empty second line.
        strmsg = strmsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strmsg = strmsg & "</script>"

        'ブラウザのスクリプトタグ内に文字列を登録します
        Response.Write(strmsg)

    End Sub


End Class
