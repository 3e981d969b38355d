' Builds one PDF report for a fiscal year and a prefecture and sends it straight to the browser
' instead of rendering the page. Page_Load copies the session parameter structure into page fields
' and asks Sql_Select_Set for a single select statement. It runs that statement over an ODBC
' connection and binds the first result table to the local report definition H092FZ印.rdlc as
' DataSet1. Sql_Select_Set reads the fields that Page_Load fills, so it must run after they are
' copied. Any failure other than the abort raised by ending the response is shown to the user as a
' script alert through JMsgBox.
Imports Microsoft.Reporting.WebForms

''' <summary>
''' The page has no handlers besides Page_Load, so every request, first load or postback, repeats
''' the full query and render.
''' </summary>
Public Class H092FZ印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields live only on the page instance and are refilled from the session on every load,
    ''' so no value carries over between requests through the page itself.
    ''' </summary>
    Dim guserid As String           ''// ページ間伝達（ユーザＩＤ）
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer         ''// ページ間伝達（都道府県番号）
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer          ''// ページ間伝達（保険者番号）
    ''' <summary>
    ''' Both dates come from the session. gﾈﾝﾄﾞ keys the query by year and drives the era labels.
    ''' gﾈﾝｹﾞﾂ drives the month-based era lookups and the derived stuki month.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date               ''// ページ間伝達（現在処理年月）
    Dim gﾈﾝﾄﾞ As Date                 ''// ページ間伝達（年度）
    ''' <summary>
    ''' In the shown code this value is read only when building gchkkey.
    ''' </summary>
    Dim gdiv As Integer                ''// ページ間伝達（当初=1、補正=2、etc・・・）
    Dim gmenu As String


    '権限関連
    Dim gikbn1 As Integer                ''//　MDI 機能区分１
    Dim gikbn2 As Integer                ''//　MDI 機能区分２
    Dim gikbn3 As Integer                ''//　MDI 機能区分３
    Dim gskbn1 As String                ''//　MDI 表示制御区分１
    Dim gskbn2 As String                ''//　MDI 表示制御区分２
    Dim gskbn3 As String                ''//　MDI 表示制御区分３

    '排他用
    Dim gchkkey As String           ''// ページ間伝達（排他用キー）
    Dim gupdchk(8) As String        ''// 排他データ　チェック用変数

    '印刷関連
    Dim cm As New ClsCommon         ''// 共通クラス
    ''' <summary>
    ''' Starts as a new value and is replaced by the session copy in Page_Load. When the session
    ''' entry is missing, the redirect ends the request before any member of it is read.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs in four stages: check the session, copy the parameters, query the data, then render and
    ''' stream the PDF. Inside the Try, the only normal way out is Response.End, so a successful
    ''' request never renders the page's own markup.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ''/******************************************************************************
        ''*   パラーメータ取得                                                          *
        ''******************************************************************************/
        If Session("Param") Is Nothing Then
            ' The one-argument Redirect ends the response, so none of the code below runs for an
            ' expired session. This call sits outside the Try, so that abort is not caught by the
            ' handlers below.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Everything after this point assumes the session holds a Param_Struct. A different
            ' type stored under "Param" makes CType throw before the Try is reached.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ''/******************************************************************************
        ''*   パラメーターの値を変数に格納                                              *
        ''******************************************************************************/
        guserid = pm.guserid                               ''// ユーザＩＤ
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ             ''// 道府県コード
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ               ''// 保険者コード
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                                ''// 年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                                   ''// 年度
        gdiv = pm.gdiv
        ' The page copies these menu and permission values but does not read them again.
        gmenu = pm.gmenu                                   '// 処理ＩＤ
        gikbn1 = pm.gikbn1                                 '//機能区分１
        gikbn2 = pm.gikbn2                                 '//機能区分２
        gikbn3 = pm.gikbn3                                 '//機能区分３（SVDレベル）
        gskbn1 = pm.gskbn1                                 '//制御区分１
        gskbn2 = pm.gskbn2                                 '//制御区分２
        gskbn3 = pm.gskbn3                                 '//制御区分３（SVD制御）
        ' Concatenates fixed-width pieces so each input has a known position. For example, fiscal
        ' year 2023, month 2023/06, prefecture 5, insurer 12 and gdiv 1 give "2023" & "202306" &
        ' "05" & "012" & "01" = "20232023060501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Resolves the physical folder of the application root. The .rdlc file is loaded from
        ' there, not from the folder of this page.
        Dim dir As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        Dim db As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        ' The report data source is filled after the query runs. Its name must match the dataset
        ' name declared inside the .rdlc, or the report finds no data.
        Dim rds As New ReportDataSource

        Dim sql As String

        ' The SQL is built before connecting because it only reads the fields set above. It
        ' includes the era labels from cm and the computed stuki month.
        sql = Sql_Select_Set()

        Try

            ''// データベース接続
            db.Connect("kokuho")

            ' Only the first table of the returned DataSet is used, so the statement must produce
            ' its rows as the first result.
            ds = db.ExecuteSql3(sql, -1)

            ' Clears any report definition and data sources left on the viewer before the path and
            ' the single data source are set. Without it, a second data source named DataSet1
            ' could be added to a viewer that already holds one.
            ReportViewer1.Reset()

            ' Relies on dir ending with a separator, which the "/" passed to MapPath provides.
            ReportViewer1.LocalReport.ReportPath = dir & "H092FZ印.rdlc"
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            Me.ReportViewer1.LocalReport.DataSources.Add(rds)

            ' Rendering to "PDF" with every optional argument left as Nothing uses the report's
            ' own device settings. It returns the whole file as one byte array in memory.
            Dim bytes As Byte() = Me.ReportViewer1.LocalReport.Render(
                "PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)



            ' The content type, the bytes and Response.End must stay in this order. The header has
            ' to be set before anything is sent, and Response.End stops the page from appending
            ' its HTML after the PDF bytes.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException. The empty Catch below absorbs it, so the
            ' general handler does not treat a successful download as an error and write an alert
            ' script into the response.
            Response.End()

        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' Reached for query, connection or render failures. The alert script is written ahead
            ' of the page markup that still renders afterwards, because Response.End was never
            ' reached.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success, on error and on the abort from Response.End, so the connection is
            ' closed in each case. The ds disposed here is the one returned by ExecuteSql3, since
            ' the assignment above replaced the empty DataSet.
            db.Disconnect()
            ds.Dispose()
            rds = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SQL string and runs no query itself. It emits one row per insurer of the
    ''' selected prefecture for the fiscal year, with every column aliased to a distinct name that
    ''' the report uses as a field. The result depends on the page fields, so Page_Load must fill
    ''' them first.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sc As String 'sql文格納

        sc = ""

        ' Every column after the first one starts with a comma. The first key column must stay
        ' first for the list to remain valid.
        sc = "select "

        ' The key columns come from tb1 only, because the join makes tb2's keys equal to them.
        sc = sc & " tb1.TCD as tb1_TCD"
        sc = sc & ",tb1.HCD as tb1_HCD"
        sc = sc & ",tb1.NENDO as tb1_NENDO"

        ' tb1 columns run in blocks of nine (01 to 09) for row groups 1 to 9 and group 0, first
        ' under H1 and then under H2. Each is aliased with the tb1_ prefix so it cannot clash with
        ' a tb2 column of the same name.
        sc = sc & ",tb1.H101101 as tb1_H101101"
        sc = sc & ",tb1.H101102 as tb1_H101102"
        sc = sc & ",tb1.H101103 as tb1_H101103"
        sc = sc & ",tb1.H101104 as tb1_H101104"
        sc = sc & ",tb1.H101105 as tb1_H101105"
        sc = sc & ",tb1.H101106 as tb1_H101106"
        sc = sc & ",tb1.H101107 as tb1_H101107"
        sc = sc & ",tb1.H101108 as tb1_H101108"
        sc = sc & ",tb1.H101109 as tb1_H101109"

        sc = sc & ",tb1.H101201 as tb1_H101201"
        sc = sc & ",tb1.H101202 as tb1_H101202"
        sc = sc & ",tb1.H101203 as tb1_H101203"
        sc = sc & ",tb1.H101204 as tb1_H101204"
        sc = sc & ",tb1.H101205 as tb1_H101205"
        sc = sc & ",tb1.H101206 as tb1_H101206"
        sc = sc & ",tb1.H101207 as tb1_H101207"
        sc = sc & ",tb1.H101208 as tb1_H101208"
        sc = sc & ",tb1.H101209 as tb1_H101209"

        sc = sc & ",tb1.H101301 as tb1_H101301"
        sc = sc & ",tb1.H101302 as tb1_H101302"
        sc = sc & ",tb1.H101303 as tb1_H101303"
        sc = sc & ",tb1.H101304 as tb1_H101304"
        sc = sc & ",tb1.H101305 as tb1_H101305"
        sc = sc & ",tb1.H101306 as tb1_H101306"
        sc = sc & ",tb1.H101307 as tb1_H101307"
        sc = sc & ",tb1.H101308 as tb1_H101308"
        sc = sc & ",tb1.H101309 as tb1_H101309"

        sc = sc & ",tb1.H101401 as tb1_H101401"
        sc = sc & ",tb1.H101402 as tb1_H101402"
        sc = sc & ",tb1.H101403 as tb1_H101403"
        sc = sc & ",tb1.H101404 as tb1_H101404"
        sc = sc & ",tb1.H101405 as tb1_H101405"
        sc = sc & ",tb1.H101406 as tb1_H101406"
        sc = sc & ",tb1.H101407 as tb1_H101407"
        sc = sc & ",tb1.H101408 as tb1_H101408"
        sc = sc & ",tb1.H101409 as tb1_H101409"

        sc = sc & ",tb1.H101501 as tb1_H101501"
        sc = sc & ",tb1.H101502 as tb1_H101502"
        sc = sc & ",tb1.H101503 as tb1_H101503"
        sc = sc & ",tb1.H101504 as tb1_H101504"
        sc = sc & ",tb1.H101505 as tb1_H101505"
        sc = sc & ",tb1.H101506 as tb1_H101506"
        sc = sc & ",tb1.H101507 as tb1_H101507"
        sc = sc & ",tb1.H101508 as tb1_H101508"
        sc = sc & ",tb1.H101509 as tb1_H101509"

        sc = sc & ",tb1.H101601 as tb1_H101601"
        sc = sc & ",tb1.H101602 as tb1_H101602"
        sc = sc & ",tb1.H101603 as tb1_H101603"
        sc = sc & ",tb1.H101604 as tb1_H101604"
        sc = sc & ",tb1.H101605 as tb1_H101605"
        sc = sc & ",tb1.H101606 as tb1_H101606"
        sc = sc & ",tb1.H101607 as tb1_H101607"
        sc = sc & ",tb1.H101608 as tb1_H101608"
        sc = sc & ",tb1.H101609 as tb1_H101609"

        sc = sc & ",tb1.H101701 as tb1_H101701"
        sc = sc & ",tb1.H101702 as tb1_H101702"
        sc = sc & ",tb1.H101703 as tb1_H101703"
        sc = sc & ",tb1.H101704 as tb1_H101704"
        sc = sc & ",tb1.H101705 as tb1_H101705"
        sc = sc & ",tb1.H101706 as tb1_H101706"
        sc = sc & ",tb1.H101707 as tb1_H101707"
        sc = sc & ",tb1.H101708 as tb1_H101708"
        sc = sc & ",tb1.H101709 as tb1_H101709"

        sc = sc & ",tb1.H101801 as tb1_H101801"
        sc = sc & ",tb1.H101802 as tb1_H101802"
        sc = sc & ",tb1.H101803 as tb1_H101803"
        sc = sc & ",tb1.H101804 as tb1_H101804"
        sc = sc & ",tb1.H101805 as tb1_H101805"
        sc = sc & ",tb1.H101806 as tb1_H101806"
        sc = sc & ",tb1.H101807 as tb1_H101807"
        sc = sc & ",tb1.H101808 as tb1_H101808"
        sc = sc & ",tb1.H101809 as tb1_H101809"

        sc = sc & ",tb1.H101001 as tb1_H101001"
        sc = sc & ",tb1.H101002 as tb1_H101002"
        sc = sc & ",tb1.H101003 as tb1_H101003"
        sc = sc & ",tb1.H101004 as tb1_H101004"
        sc = sc & ",tb1.H101005 as tb1_H101005"
        sc = sc & ",tb1.H101006 as tb1_H101006"
        sc = sc & ",tb1.H101007 as tb1_H101007"
        sc = sc & ",tb1.H101008 as tb1_H101008"
        sc = sc & ",tb1.H101009 as tb1_H101009"

        sc = sc & ",tb1.H101901 as tb1_H101901"
        sc = sc & ",tb1.H101902 as tb1_H101902"
        sc = sc & ",tb1.H101903 as tb1_H101903"
        sc = sc & ",tb1.H101904 as tb1_H101904"
        sc = sc & ",tb1.H101905 as tb1_H101905"
        sc = sc & ",tb1.H101906 as tb1_H101906"
        sc = sc & ",tb1.H101907 as tb1_H101907"
        sc = sc & ",tb1.H101908 as tb1_H101908"
        sc = sc & ",tb1.H101909 as tb1_H101909"

        ' The H2 blocks repeat the H1 layout, groups 1 to 9 plus 0, with nine columns each.
        sc = sc & ",tb1.H201101 as tb1_H201101"
        sc = sc & ",tb1.H201102 as tb1_H201102"
        sc = sc & ",tb1.H201103 as tb1_H201103"
        sc = sc & ",tb1.H201104 as tb1_H201104"
        sc = sc & ",tb1.H201105 as tb1_H201105"
        sc = sc & ",tb1.H201106 as tb1_H201106"
        sc = sc & ",tb1.H201107 as tb1_H201107"
        sc = sc & ",tb1.H201108 as tb1_H201108"
        sc = sc & ",tb1.H201109 as tb1_H201109"

        sc = sc & ",tb1.H201201 as tb1_H201201"
        sc = sc & ",tb1.H201202 as tb1_H201202"
        sc = sc & ",tb1.H201203 as tb1_H201203"
        sc = sc & ",tb1.H201204 as tb1_H201204"
        sc = sc & ",tb1.H201205 as tb1_H201205"
        sc = sc & ",tb1.H201206 as tb1_H201206"
        sc = sc & ",tb1.H201207 as tb1_H201207"
        sc = sc & ",tb1.H201208 as tb1_H201208"
        sc = sc & ",tb1.H201209 as tb1_H201209"

        sc = sc & ",tb1.H201301 as tb1_H201301"
        sc = sc & ",tb1.H201302 as tb1_H201302"
        sc = sc & ",tb1.H201303 as tb1_H201303"
        sc = sc & ",tb1.H201304 as tb1_H201304"
        sc = sc & ",tb1.H201305 as tb1_H201305"
        sc = sc & ",tb1.H201306 as tb1_H201306"
        sc = sc & ",tb1.H201307 as tb1_H201307"
        sc = sc & ",tb1.H201308 as tb1_H201308"
        sc = sc & ",tb1.H201309 as tb1_H201309"

        sc = sc & ",tb1.H201401 as tb1_H201401"
        sc = sc & ",tb1.H201402 as tb1_H201402"
        sc = sc & ",tb1.H201403 as tb1_H201403"
        sc = sc & ",tb1.H201404 as tb1_H201404"
        sc = sc & ",tb1.H201405 as tb1_H201405"
        sc = sc & ",tb1.H201406 as tb1_H201406"
        sc = sc & ",tb1.H201407 as tb1_H201407"
        sc = sc & ",tb1.H201408 as tb1_H201408"
        sc = sc & ",tb1.H201409 as tb1_H201409"

        sc = sc & ",tb1.H201501 as tb1_H201501"
        sc = sc & ",tb1.H201502 as tb1_H201502"
        sc = sc & ",tb1.H201503 as tb1_H201503"
        sc = sc & ",tb1.H201504 as tb1_H201504"
        sc = sc & ",tb1.H201505 as tb1_H201505"
        sc = sc & ",tb1.H201506 as tb1_H201506"
        sc = sc & ",tb1.H201507 as tb1_H201507"
        sc = sc & ",tb1.H201508 as tb1_H201508"
        sc = sc & ",tb1.H201509 as tb1_H201509"

        sc = sc & ",tb1.H201601 as tb1_H201601"
        sc = sc & ",tb1.H201602 as tb1_H201602"
        sc = sc & ",tb1.H201603 as tb1_H201603"
        sc = sc & ",tb1.H201604 as tb1_H201604"
        sc = sc & ",tb1.H201605 as tb1_H201605"
        sc = sc & ",tb1.H201606 as tb1_H201606"
        sc = sc & ",tb1.H201607 as tb1_H201607"
        sc = sc & ",tb1.H201608 as tb1_H201608"
        sc = sc & ",tb1.H201609 as tb1_H201609"

        sc = sc & ",tb1.H201701 as tb1_H201701"
        sc = sc & ",tb1.H201702 as tb1_H201702"
        sc = sc & ",tb1.H201703 as tb1_H201703"
        sc = sc & ",tb1.H201704 as tb1_H201704"
        sc = sc & ",tb1.H201705 as tb1_H201705"
        sc = sc & ",tb1.H201706 as tb1_H201706"
        sc = sc & ",tb1.H201707 as tb1_H201707"
        sc = sc & ",tb1.H201708 as tb1_H201708"
        sc = sc & ",tb1.H201709 as tb1_H201709"

        sc = sc & ",tb1.H201801 as tb1_H201801"
        sc = sc & ",tb1.H201802 as tb1_H201802"
        sc = sc & ",tb1.H201803 as tb1_H201803"
        sc = sc & ",tb1.H201804 as tb1_H201804"
        sc = sc & ",tb1.H201805 as tb1_H201805"
        sc = sc & ",tb1.H201806 as tb1_H201806"
        sc = sc & ",tb1.H201807 as tb1_H201807"
        sc = sc & ",tb1.H201808 as tb1_H201808"
        sc = sc & ",tb1.H201809 as tb1_H201809"

        sc = sc & ",tb1.H201001 as tb1_H201001"
        sc = sc & ",tb1.H201002 as tb1_H201002"
        sc = sc & ",tb1.H201003 as tb1_H201003"
        sc = sc & ",tb1.H201004 as tb1_H201004"
        sc = sc & ",tb1.H201005 as tb1_H201005"
        sc = sc & ",tb1.H201006 as tb1_H201006"
        sc = sc & ",tb1.H201007 as tb1_H201007"
        sc = sc & ",tb1.H201008 as tb1_H201008"
        sc = sc & ",tb1.H201009 as tb1_H201009"

        sc = sc & ",tb1.H201901 as tb1_H201901"
        sc = sc & ",tb1.H201902 as tb1_H201902"
        sc = sc & ",tb1.H201903 as tb1_H201903"
        sc = sc & ",tb1.H201904 as tb1_H201904"
        sc = sc & ",tb1.H201905 as tb1_H201905"
        sc = sc & ",tb1.H201906 as tb1_H201906"
        sc = sc & ",tb1.H201907 as tb1_H201907"
        sc = sc & ",tb1.H201908 as tb1_H201908"
        sc = sc & ",tb1.H201909 as tb1_H201909"

        ' tb2 columns use the tb2_ prefix. The H3 and H4 blocks list groups 1 to 5, 7, 8, 0 and 9,
        ' so the report has no tb2_H3016xx or tb2_H4016xx fields.
        sc = sc & ",tb2.H301101 as tb2_H301101"
        sc = sc & ",tb2.H301102 as tb2_H301102"
        sc = sc & ",tb2.H301103 as tb2_H301103"
        sc = sc & ",tb2.H301104 as tb2_H301104"
        sc = sc & ",tb2.H301105 as tb2_H301105"
        sc = sc & ",tb2.H301106 as tb2_H301106"
        sc = sc & ",tb2.H301107 as tb2_H301107"
        sc = sc & ",tb2.H301108 as tb2_H301108"
        sc = sc & ",tb2.H301109 as tb2_H301109"

        sc = sc & ",tb2.H301201 as tb2_H301201"
        sc = sc & ",tb2.H301202 as tb2_H301202"
        sc = sc & ",tb2.H301203 as tb2_H301203"
        sc = sc & ",tb2.H301204 as tb2_H301204"
        sc = sc & ",tb2.H301205 as tb2_H301205"
        sc = sc & ",tb2.H301206 as tb2_H301206"
        sc = sc & ",tb2.H301207 as tb2_H301207"
        sc = sc & ",tb2.H301208 as tb2_H301208"
        sc = sc & ",tb2.H301209 as tb2_H301209"

        sc = sc & ",tb2.H301301 as tb2_H301301"
        sc = sc & ",tb2.H301302 as tb2_H301302"
        sc = sc & ",tb2.H301303 as tb2_H301303"
        sc = sc & ",tb2.H301304 as tb2_H301304"
        sc = sc & ",tb2.H301305 as tb2_H301305"
        sc = sc & ",tb2.H301306 as tb2_H301306"
        sc = sc & ",tb2.H301307 as tb2_H301307"
        sc = sc & ",tb2.H301308 as tb2_H301308"
        sc = sc & ",tb2.H301309 as tb2_H301309"

        sc = sc & ",tb2.H301401 as tb2_H301401"
        sc = sc & ",tb2.H301402 as tb2_H301402"
        sc = sc & ",tb2.H301403 as tb2_H301403"
        sc = sc & ",tb2.H301404 as tb2_H301404"
        sc = sc & ",tb2.H301405 as tb2_H301405"
        sc = sc & ",tb2.H301406 as tb2_H301406"
        sc = sc & ",tb2.H301407 as tb2_H301407"
        sc = sc & ",tb2.H301408 as tb2_H301408"
        sc = sc & ",tb2.H301409 as tb2_H301409"

        sc = sc & ",tb2.H301501 as tb2_H301501"
        sc = sc & ",tb2.H301502 as tb2_H301502"
        sc = sc & ",tb2.H301503 as tb2_H301503"
        sc = sc & ",tb2.H301504 as tb2_H301504"
        sc = sc & ",tb2.H301505 as tb2_H301505"
        sc = sc & ",tb2.H301506 as tb2_H301506"
        sc = sc & ",tb2.H301507 as tb2_H301507"
        sc = sc & ",tb2.H301508 as tb2_H301508"
        sc = sc & ",tb2.H301509 as tb2_H301509"

        ' The group 6 block is absent here, so the H3 blocks continue from group 5 to group 7.
        sc = sc & ",tb2.H301701 as tb2_H301701"
        sc = sc & ",tb2.H301702 as tb2_H301702"
        sc = sc & ",tb2.H301703 as tb2_H301703"
        sc = sc & ",tb2.H301704 as tb2_H301704"
        sc = sc & ",tb2.H301705 as tb2_H301705"
        sc = sc & ",tb2.H301706 as tb2_H301706"
        sc = sc & ",tb2.H301707 as tb2_H301707"
        sc = sc & ",tb2.H301708 as tb2_H301708"
        sc = sc & ",tb2.H301709 as tb2_H301709"

        sc = sc & ",tb2.H301801 as tb2_H301801"
        sc = sc & ",tb2.H301802 as tb2_H301802"
        sc = sc & ",tb2.H301803 as tb2_H301803"
        sc = sc & ",tb2.H301804 as tb2_H301804"
        sc = sc & ",tb2.H301805 as tb2_H301805"
        sc = sc & ",tb2.H301806 as tb2_H301806"
        sc = sc & ",tb2.H301807 as tb2_H301807"
        sc = sc & ",tb2.H301808 as tb2_H301808"
        sc = sc & ",tb2.H301809 as tb2_H301809"

        sc = sc & ",tb2.H301001 as tb2_H301001"
        sc = sc & ",tb2.H301002 as tb2_H301002"
        sc = sc & ",tb2.H301003 as tb2_H301003"
        sc = sc & ",tb2.H301004 as tb2_H301004"
        sc = sc & ",tb2.H301005 as tb2_H301005"
        sc = sc & ",tb2.H301006 as tb2_H301006"
        sc = sc & ",tb2.H301007 as tb2_H301007"
        sc = sc & ",tb2.H301008 as tb2_H301008"
        sc = sc & ",tb2.H301009 as tb2_H301009"

        sc = sc & ",tb2.H301901 as tb2_H301901"
        sc = sc & ",tb2.H301902 as tb2_H301902"
        sc = sc & ",tb2.H301903 as tb2_H301903"
        sc = sc & ",tb2.H301904 as tb2_H301904"
        sc = sc & ",tb2.H301905 as tb2_H301905"
        sc = sc & ",tb2.H301906 as tb2_H301906"
        sc = sc & ",tb2.H301907 as tb2_H301907"
        sc = sc & ",tb2.H301908 as tb2_H301908"
        sc = sc & ",tb2.H301909 as tb2_H301909"

        sc = sc & ",tb2.H401101 as tb2_H401101"
        sc = sc & ",tb2.H401102 as tb2_H401102"
        sc = sc & ",tb2.H401103 as tb2_H401103"
        sc = sc & ",tb2.H401104 as tb2_H401104"
        sc = sc & ",tb2.H401105 as tb2_H401105"
        sc = sc & ",tb2.H401106 as tb2_H401106"
        sc = sc & ",tb2.H401107 as tb2_H401107"
        sc = sc & ",tb2.H401108 as tb2_H401108"
        sc = sc & ",tb2.H401109 as tb2_H401109"

        sc = sc & ",tb2.H401201 as tb2_H401201"
        sc = sc & ",tb2.H401202 as tb2_H401202"
        sc = sc & ",tb2.H401203 as tb2_H401203"
        sc = sc & ",tb2.H401204 as tb2_H401204"
        sc = sc & ",tb2.H401205 as tb2_H401205"
        sc = sc & ",tb2.H401206 as tb2_H401206"
        sc = sc & ",tb2.H401207 as tb2_H401207"
        sc = sc & ",tb2.H401208 as tb2_H401208"
        sc = sc & ",tb2.H401209 as tb2_H401209"

        sc = sc & ",tb2.H401301 as tb2_H401301"
        sc = sc & ",tb2.H401302 as tb2_H401302"
        sc = sc & ",tb2.H401303 as tb2_H401303"
        sc = sc & ",tb2.H401304 as tb2_H401304"
        sc = sc & ",tb2.H401305 as tb2_H401305"
        sc = sc & ",tb2.H401306 as tb2_H401306"
        sc = sc & ",tb2.H401307 as tb2_H401307"
        sc = sc & ",tb2.H401308 as tb2_H401308"
        sc = sc & ",tb2.H401309 as tb2_H401309"

        sc = sc & ",tb2.H401401 as tb2_H401401"
        sc = sc & ",tb2.H401402 as tb2_H401402"
        sc = sc & ",tb2.H401403 as tb2_H401403"
        sc = sc & ",tb2.H401404 as tb2_H401404"
        sc = sc & ",tb2.H401405 as tb2_H401405"
        sc = sc & ",tb2.H401406 as tb2_H401406"
        sc = sc & ",tb2.H401407 as tb2_H401407"
        sc = sc & ",tb2.H401408 as tb2_H401408"
        sc = sc & ",tb2.H401409 as tb2_H401409"

        sc = sc & ",tb2.H401501 as tb2_H401501"
        sc = sc & ",tb2.H401502 as tb2_H401502"
        sc = sc & ",tb2.H401503 as tb2_H401503"
        sc = sc & ",tb2.H401504 as tb2_H401504"
        sc = sc & ",tb2.H401505 as tb2_H401505"
        sc = sc & ",tb2.H401506 as tb2_H401506"
        sc = sc & ",tb2.H401507 as tb2_H401507"
        sc = sc & ",tb2.H401508 as tb2_H401508"
        sc = sc & ",tb2.H401509 as tb2_H401509"

        sc = sc & ",tb2.H401701 as tb2_H401701"
        sc = sc & ",tb2.H401702 as tb2_H401702"
        sc = sc & ",tb2.H401703 as tb2_H401703"
        sc = sc & ",tb2.H401704 as tb2_H401704"
        sc = sc & ",tb2.H401705 as tb2_H401705"
        sc = sc & ",tb2.H401706 as tb2_H401706"
        sc = sc & ",tb2.H401707 as tb2_H401707"
        sc = sc & ",tb2.H401708 as tb2_H401708"
        sc = sc & ",tb2.H401709 as tb2_H401709"

        sc = sc & ",tb2.H401801 as tb2_H401801"
        sc = sc & ",tb2.H401802 as tb2_H401802"
        sc = sc & ",tb2.H401803 as tb2_H401803"
        sc = sc & ",tb2.H401804 as tb2_H401804"
        sc = sc & ",tb2.H401805 as tb2_H401805"
        sc = sc & ",tb2.H401806 as tb2_H401806"
        sc = sc & ",tb2.H401807 as tb2_H401807"
        sc = sc & ",tb2.H401808 as tb2_H401808"
        sc = sc & ",tb2.H401809 as tb2_H401809"

        sc = sc & ",tb2.H401001 as tb2_H401001"
        sc = sc & ",tb2.H401002 as tb2_H401002"
        sc = sc & ",tb2.H401003 as tb2_H401003"
        sc = sc & ",tb2.H401004 as tb2_H401004"
        sc = sc & ",tb2.H401005 as tb2_H401005"
        sc = sc & ",tb2.H401006 as tb2_H401006"
        sc = sc & ",tb2.H401007 as tb2_H401007"
        sc = sc & ",tb2.H401008 as tb2_H401008"
        sc = sc & ",tb2.H401009 as tb2_H401009"

        sc = sc & ",tb2.H401901 as tb2_H401901"
        sc = sc & ",tb2.H401902 as tb2_H401902"
        sc = sc & ",tb2.H401903 as tb2_H401903"
        sc = sc & ",tb2.H401904 as tb2_H401904"
        sc = sc & ",tb2.H401905 as tb2_H401905"
        sc = sc & ",tb2.H401906 as tb2_H401906"
        sc = sc & ",tb2.H401907 as tb2_H401907"
        sc = sc & ",tb2.H401908 as tb2_H401908"
        sc = sc & ",tb2.H401909 as tb2_H401909"

        ' Each value from HENY102F22 is its own correlated scalar subquery on the same three keys.
        ' A missing row gives NULL for that column. More than one matching row makes the whole
        ' statement fail, because a scalar subquery may return at most one row.
        sc = sc & ",(select H1141 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        sc = sc & ",(select H1142 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        sc = sc & ",(select H1143 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        sc = sc & ",(select H1144 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        sc = sc & ",(select H1145 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        sc = sc & ",(select H1146 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        ' No H1147 column is selected. The H1 and H2 lists jump from 46 to 48.
        sc = sc & ",(select H1148 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        sc = sc & ",(select H1149 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"

        sc = sc & ",(select H2141 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        sc = sc & ",(select H2142 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        sc = sc & ",(select H2143 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        sc = sc & ",(select H2144 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        sc = sc & ",(select H2145 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        sc = sc & ",(select H2146 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        sc = sc & ",(select H2148 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        sc = sc & ",(select H2149 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"

        sc = sc & ",(select H3141 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        sc = sc & ",(select H3142 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        sc = sc & ",(select H3143 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        sc = sc & ",(select H3144 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        sc = sc & ",(select H3145 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        ' The H3 and H4 lists also omit 46, unlike H1 and H2.
        sc = sc & ",(select H3148 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        sc = sc & ",(select H3149 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"

        sc = sc & ",(select H4141 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        sc = sc & ",(select H4142 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        sc = sc & ",(select H4143 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        sc = sc & ",(select H4144 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        sc = sc & ",(select H4145 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        sc = sc & ",(select H4148 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        sc = sc & ",(select H4149 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"
        ' H0151 is the last subquery column, and it is the only one taken from outside the H1 to
        ' H4 sets.
        sc = sc & ",(select H0151 from HENY102F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"
        '和暦取得
        sc = sc & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' The four era labels are computed in .NET for two years back, one year back, the fiscal
        ' year and one year ahead. Spaces are removed, and each label is inlined as a string
        ' literal, so every row carries the same four values. With gﾈﾝﾄﾞ at 2023/04/01, Wareki01
        ' is the label GetWareki gives for 2022/04/01.
        sc = sc & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sc = sc & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sc = sc & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' Insurer and prefecture masters are left-joined, so a missing master row leaves these
        ' names NULL instead of dropping the insurer.
        sc = sc & ", hm1.TNM as hm1_TNM"
        sc = sc & ", hm1.HNM as hm1_HNM"
        sc = sc & ", tm1.TNM as tm1_TNM"
        ' Prints the older insurer number when it is positive and the current one otherwise.
        ' 'FM000' pads to three digits without a leading blank, so 7 becomes "007". A NULL oldhcd
        ' fails the > 0 test, so the current hcd is used.
        sc = sc & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        sc = sc & ", jm1.印刷F as jm1_印刷F"
        sc = sc & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Formats the check time with a 24-hour clock, so 2:05:09 pm becomes "14:05:09".
        sc = sc & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 give the era name and start date for the fiscal year, the processing
        ' month and the stuki month respectively. The matching joins are below.
        sc = sc & ", gm1.GENGO as gm1_GENGO"
        sc = sc & ", gm1.SDATE as gm1_SDATE"
        sc = sc & ", gm2.GENGO as gm2_GENGO"
        sc = sc & ", gm2.SDATE as gm2_SDATE"
        sc = sc & ", gm3.GENGO as gm3_GENGO"
        sc = sc & ", gm3.SDATE as gm3_SDATE"

        ' VB gives And priority over Or, so the test is (1 to 299) Or 0 Or 999. Those insurer
        ' numbers go back three months from gﾈﾝｹﾞﾂ, and all others go back two. With gﾈﾝｹﾞﾂ
        ' 2023/06/01, insurer 150 gives 2023/03/01 and insurer 300 gives 2023/04/01. IIf evaluates
        ' both DateAdd calls before choosing.
        Dim 健診実施月 = CDate(IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' The date is inlined through VB's default Date-to-String conversion, so the format of
        ' stuki follows the server's current culture rather than a fixed pattern.
        sc = sc & ",'" & 健診実施月 & "' as stuki"

        ' The inner join keeps only keys present in both tables. A tb1 row without a matching tb2
        ' row does not appear in the report.
        sc = sc & " from HENYFINP1 as tb1"
        sc = sc & " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        sc = sc & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sc = sc & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' The DIV='H' condition sits in the ON clause, so insurers without a matching status row
        ' are still listed, with NULL status columns. Moved to WHERE, it would drop them.
        sc = sc & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The Date is compared with a string, which VB converts to a Date. Only a fiscal year of
        ' exactly 2019/01/01 takes the first branch.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For that year, the era row is chosen for the date five months later. 2019/01/01 plus
            ' five months gives the string '20190601'.
            sc = sc & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' The era row is chosen where the yyyyMMdd date of gﾈﾝﾄﾞ lies between SDATE and EDATE.
            ' The bounds are compared with string literals, so they rely on the same eight-digit
            ' ordering.
            sc = sc & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Uses the same range lookup for the processing month. If no era range covers the date,
        ' the gm2 columns are NULL, but the row is kept.
        sc = sc & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' This lookup uses the same computed month that is inlined as stuki, so the era and the
        ' stuki date always agree.
        sc = sc & " left join GENGO as gm3 on gm3.SDATE <= '" & 健診実施月.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & 健診実施月.ToString("yyyyMMdd") & "'"

        ' Filters by fiscal year and prefecture only. The insurer number is not part of the
        ' filter, so every insurer in the prefecture is returned. The year literal uses the
        ' default Date-to-String format, which must match how NENDO is stored.
        sc = sc & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' Orders by the current hcd rather than the printed hm1_hcd, so rows where the older
        ' number was printed can appear out of printed order.
        sc = sc & " ORDER BY tb1.hcd "

        sc = sc & ";"

        ' Assigning to the function name sets the return value. The string ends with a semicolon,
        ' which the statement passed to ExecuteSql3 includes.
        Sql_Select_Set = sc

    End Function

    ''' <summary>
    ''' Shows two lines in a browser alert by writing an inline script into the response. Page_Load
    ''' passes the method name as the first line and the exception message as the second.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        Dim wstring As String
        wstring = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and control characters, so a message containing an
        ' apostrophe cannot end the single-quoted literal early. The "\n" is sent as a backslash
        ' and an n, which JavaScript reads as a line break between the two parts.
        wstring = wstring & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        wstring = wstring & "</script>"
        ' Writes directly into the response stream, so the script appears before whatever markup
        ' the page renders later.
        Response.Write(wstring)

    End Sub

End Class
