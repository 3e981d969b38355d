' An ASP.NET page that builds a PDF report when it loads and shows no form of its own. Page_Load
' takes the parameter structure from the session and copies its values into fields. Sql_Select_Set
' then reads those fields to build one SELECT that joins two tables sharing NENDO, TCD and HCD
' with master, status and era (GENGO) tables. The result goes through the ODBC wrapper into a
' DataSet, is bound to the local report H0703印.rdlc as "DataSet1", rendered to PDF and written
' straight to the response. Errors are reported through JMsgBox as a browser alert script.
Imports System.Web
Imports System.Web.UI
Imports Microsoft.Reporting.WebForms
Public Class H0703印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The fields below are filled in Page_Load from the session structure and only read
    ''' afterwards, mainly by Sql_Select_Set, so they hold values for this one request.
    ''' </summary>
    Private guserid As String                        'ログインID
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                 '都道府県番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                   '保険者番号
    ''' <summary>
    ''' Used as a whole date: it is formatted as yyyyMMdd for the gm2 era lookup and shifted back by
    ''' months to derive stuki in Sql_Select_Set.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date                           '取得年月
    ''' <summary>
    ''' Compared with tb1.NENDO in the WHERE clause, shifted by years for the Wareki columns and
    ''' used for the gm1 era lookup, so this date drives most of the query.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date                            '年度
    Private gdiv As Integer                          '国保組合コード
    Private gmenu As String                          'セッション情報
    ''' <summary>
    ''' Only gikbn1 of the three medical categories reaches the SQL. A value of 0 selects a single
    ''' insurer, and 1 selects every insurer whose SEL flag in the master is 1.
    ''' </summary>
    Private gikbn1 As Integer                        '医療区分-1
    Private gikbn2 As Integer                        '医療区分-2
    Private gikbn3 As Integer                        '医療区分-3
    Private gskbn1 As String                         '作表区分-1
    Private gskbn2 As String                         '作表区分-2
    Private gskbn3 As String                         '作表区分-3
    Private gchkkey As String                        'チェックキー
    ''' <summary>
    ''' VB array bounds are inclusive, so this declares nine elements, indexed 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String                         '更新チェック用
    ''' <summary>
    ''' Its GetWareki method supplies the four Wareki literal columns of the query.
    ''' </summary>
    Private cm As New ClsCommon                      '共通クラス
    ''' <summary>
    ''' Replaced by the session copy in Page_Load, so this initial instance only matters when the
    ''' session value is missing.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct
   
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        'セッションなしの場合ログイン画面に遷移
        If Session("Param") Is Nothing Then
            ' Response.Redirect with a single argument ends the response, so on a missing session
            ' nothing below runs and pm is never read in its empty state.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The session holds the value under the key "Param". CType fails with an exception if
            ' something of another type was stored there.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If


        '引数を取得
        guserid = pm.guserid                                                        'ログインID
        ' These copies must be made before Sql_Select_Set is called at the line that builds
        ' strSql, because that function reads only the fields and not pm.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ                                            '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ                                                '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                                                              '取得年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                                                                '年度
        gdiv = pm.gdiv                                                              '国保組合コード
        gmenu = pm.gmenu                                                            'セッション情報
        gikbn1 = pm.gikbn1                                                          '医療区分-1
        gikbn2 = pm.gikbn2                                                          '医療区分-2
        gikbn3 = pm.gikbn3                                                          '医療区分-3
        gskbn1 = pm.gskbn1                                                          '作表区分-1
        gskbn2 = pm.gskbn2                                                          '作表区分-2
        gskbn3 = pm.gskbn3                                                          '作表区分-3
        ' The key has a fixed width of 4+6+2+3+2 = 17 characters. For example, NENDO 2020/04/01,
        ' month 2021/03/01, prefecture 1, insurer 5 and code 3 give "2020" & "202103" & "01" &
        ' "005" & "03" = "20202021030100503".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") &
                  gdiv.ToString("d2")                                               'チェックキー

        '帳票出力
        Dim appPath As String                                       'アプリケーションパス
        ' Maps the application root to a physical folder, which must end with a separator because
        ' the report file name is appended to it directly.
        appPath = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")  '物理パス取得

        ' Declared outside the Try so that the Finally block can reach it to disconnect on every
        ' path.
        Dim ope As New OdbcDbIf                                     'ODBCクラスへの参照 
        ' Replaced wholesale by the DataSet that ExecuteSql3 returns, so this empty instance is
        ' never filled.
        Dim ds As New DataSet("DataSet1")                           '一覧表示用データーセット 
        Dim rds As New ReportDataSource                             'レポート用データーセット 
        Dim strSql As String                                        'SQL文

        ' Built before the Try, so an exception thrown while building the SQL (for example from
        ' GetWareki) is not caught by the handlers below.
        strSql = Sql_Select_Set()                                   'SQL文作成
        Try
            ope.Connect("kokuho")                                   'DB接続
            ' Only the first table of the result is bound at the DataSource value step. An empty
            ' result still renders a report, just with no detail rows.
            ds = ope.ExecuteSql3(strSql, -1)                        'SQL文発行 
            ' Reset clears any earlier report definition and data sources, so the single DataSet1
            ' source added below is the only one bound.
            ReportViewer1.Reset()                                   'レポートビューのリセット
            ' The .rdlc template must sit in the application root next to the page.
            ReportViewer1.LocalReport.ReportPath = appPath & "H0703印.rdlc" 'レポート用テンプレートファイルの取り込み 
            ' This name must match the dataset name defined inside the .rdlc, or rendering fails
            ' because the report finds no data for that dataset.
            rds.Name = "DataSet1"                                   'データーソース名 
            rds.Value = ds.Tables(0)                                'データーソース値

            ' Render is called with "PDF" and no device settings, so the whole report comes back
            ' as one byte array.
            ReportViewer1.LocalReport.DataSources.Add(rds)          'データーソース追加
            ' レポート出力
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            ' アプリケーションに応じて HTTP ヘッダーの内容を設定                
            Response.ContentType = "Application/pdf"

            ' クライアントに からデータを送信                            
            Response.BinaryWrite(bytes)

            ' すべてのバッファリングされた出力をクライアントに送信する 
            Response.End()

            ope.Disconnect()                                        'DB切断
            ds.Dispose()                                            'データーセット破棄
            rds = Nothing

        Catch ex As System.Threading.ThreadAbortException           'catch邪魔しない()

        Catch ex As Exception                                       'エラーならエラーメッセージ
            ' Only the method name and the exception text reach the user. The alert script is
            ' written into the response, and the page then continues to render normally.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on every path, including the ThreadAbortException that Response.End raises
            ' after the PDF is sent, which the first Catch above swallows silently.
            ope.Disconnect()                                        'DB切断
        End Try

    End Sub

    '*************************************
    '機能：SQL文作成
    '*************************************
    Private Function Sql_Select_Set() As String

        ' The statement is built by appending fragments in a fixed order: the select list, then
        ' FROM and the joins, then WHERE, then ORDER BY.
        Dim strSql As String = ""

        strSql = "select "
        '国保組合より取得した情報
        strSql += " tb1.H1021 as tb1_H1021"
        ' Every column is aliased as its table alias plus underscore plus column name (tb1_…). The
        ' report's field names bind to these aliases, so renaming or dropping one breaks the
        ' matching field in the .rdlc.
        strSql += ",tb1.H1023 as tb1_H1023"
        strSql += ",tb1.H1031 as tb1_H1031"
        strSql += ",tb1.H1033 as tb1_H1033"
        strSql += ",tb1.NENDO as tb1_NENDO"
        strSql += ",tb1.TCD as tb1_TCD"
        strSql += ",tb1.HCD as tb1_HCD"
        strSql += ",tb1.H0012 as tb1_H0012"
        strSql += ",tb1.H0016 as tb1_H0016"
        strSql += ",tb1.H0013 as tb1_H0013"
        strSql += ",tb1.H1171 as tb1_H1171"
        strSql += ",tb1.H1173 as tb1_H1173"
        strSql += ",tb1.H1174 as tb1_H1174"
        strSql += ",tb1.H1178 as tb1_H1178"
        strSql += ",tb1.H1177 as tb1_H1177"
        strSql += ",tb1.H1181 as tb1_H1181"
        strSql += ",tb1.H1183 as tb1_H1183"
        strSql += ",tb1.H1187 as tb1_H1187"
        strSql += ",tb1.H2021 as tb1_H2021"
        strSql += ",tb1.H2023 as tb1_H2023"
        strSql += ",tb1.H2031 as tb1_H2031"
        strSql += ",tb1.H2033 as tb1_H2033"
        strSql += ",tb1.H2171 as tb1_H2171"
        strSql += ",tb1.H2173 as tb1_H2173"
        strSql += ",tb1.H2174 as tb1_H2174"
        strSql += ",tb1.H2178 as tb1_H2178"
        strSql += ",tb1.H2177 as tb1_H2177"
        strSql += ",tb1.H2181 as tb1_H2181"
        strSql += ",tb1.H2183 as tb1_H2183"
        strSql += ",tb1.H2187 as tb1_H2187"
        strSql += ",tb1.H1184 as tb1_H1184"
        strSql += ",tb1.H1188 as tb1_H1188"
        strSql += ",tb1.H2184 as tb1_H2184"
        strSql += ",tb1.H2188 as tb1_H2188"
        strSql += ",tb1.H0020 as tb1_H0020"
        strSql += ",tb1.H0023 as tb1_H0023"
        strSql += ",tb1.H1179 as tb1_H1179"
        strSql += ",tb1.H1189 as tb1_H1189"
        strSql += ",tb1.H2179 as tb1_H2179"
        strSql += ",tb1.H2189 as tb1_H2189"
        strSql += ",tb1.H104001 as tb1_H104001"
        strSql += ",tb1.H104002 as tb1_H104002"
        strSql += ",tb1.H104003 as tb1_H104003"
        strSql += ",tb1.H104004 as tb1_H104004"
        strSql += ",tb1.H104005 as tb1_H104005"
        strSql += ",tb1.H104006 as tb1_H104006"
        strSql += ",tb1.H104007 as tb1_H104007"
        strSql += ",tb1.H104008 as tb1_H104008"
        strSql += ",tb1.H104009 as tb1_H104009"
        strSql += ",tb1.H104101 as tb1_H104101"
        strSql += ",tb1.H104102 as tb1_H104102"
        strSql += ",tb1.H104103 as tb1_H104103"
        strSql += ",tb1.H104104 as tb1_H104104"
        strSql += ",tb1.H104105 as tb1_H104105"
        strSql += ",tb1.H104106 as tb1_H104106"
        strSql += ",tb1.H104107 as tb1_H104107"
        strSql += ",tb1.H104108 as tb1_H104108"
        strSql += ",tb1.H104109 as tb1_H104109"
        strSql += ",tb1.H104801 as tb1_H104801"
        strSql += ",tb1.H104802 as tb1_H104802"
        strSql += ",tb1.H104803 as tb1_H104803"
        strSql += ",tb1.H104804 as tb1_H104804"
        strSql += ",tb1.H104805 as tb1_H104805"
        strSql += ",tb1.H104806 as tb1_H104806"
        strSql += ",tb1.H104807 as tb1_H104807"
        strSql += ",tb1.H104808 as tb1_H104808"
        strSql += ",tb1.H104809 as tb1_H104809"
        strSql += ",tb1.H104601 as tb1_H104601"
        strSql += ",tb1.H104602 as tb1_H104602"
        strSql += ",tb1.H104603 as tb1_H104603"
        strSql += ",tb1.H104604 as tb1_H104604"
        strSql += ",tb1.H104605 as tb1_H104605"
        strSql += ",tb1.H104606 as tb1_H104606"
        strSql += ",tb1.H104607 as tb1_H104607"
        strSql += ",tb1.H104608 as tb1_H104608"
        strSql += ",tb1.H104609 as tb1_H104609"
        strSql += ",tb1.H104701 as tb1_H104701"
        strSql += ",tb1.H104702 as tb1_H104702"
        strSql += ",tb1.H104703 as tb1_H104703"
        strSql += ",tb1.H104704 as tb1_H104704"
        strSql += ",tb1.H104705 as tb1_H104705"
        strSql += ",tb1.H104706 as tb1_H104706"
        strSql += ",tb1.H104707 as tb1_H104707"
        strSql += ",tb1.H104708 as tb1_H104708"
        strSql += ",tb1.H104709 as tb1_H104709"
        strSql += ",tb1.H104301 as tb1_H104301"
        strSql += ",tb1.H104302 as tb1_H104302"
        strSql += ",tb1.H104303 as tb1_H104303"
        strSql += ",tb1.H104304 as tb1_H104304"
        strSql += ",tb1.H104305 as tb1_H104305"
        strSql += ",tb1.H104306 as tb1_H104306"
        strSql += ",tb1.H104307 as tb1_H104307"
        strSql += ",tb1.H104308 as tb1_H104308"
        strSql += ",tb1.H104309 as tb1_H104309"
        strSql += ",tb1.H104401 as tb1_H104401"
        strSql += ",tb1.H104402 as tb1_H104402"
        strSql += ",tb1.H104403 as tb1_H104403"
        strSql += ",tb1.H104404 as tb1_H104404"
        strSql += ",tb1.H104405 as tb1_H104405"
        strSql += ",tb1.H104406 as tb1_H104406"
        strSql += ",tb1.H104407 as tb1_H104407"
        strSql += ",tb1.H104408 as tb1_H104408"
        strSql += ",tb1.H104409 as tb1_H104409"
        strSql += ",tb1.H204001 as tb1_H204001"
        strSql += ",tb1.H204002 as tb1_H204002"
        strSql += ",tb1.H204003 as tb1_H204003"
        strSql += ",tb1.H204004 as tb1_H204004"
        strSql += ",tb1.H204005 as tb1_H204005"
        strSql += ",tb1.H204006 as tb1_H204006"
        strSql += ",tb1.H204007 as tb1_H204007"
        strSql += ",tb1.H204008 as tb1_H204008"
        strSql += ",tb1.H204009 as tb1_H204009"
        strSql += ",tb1.H204101 as tb1_H204101"
        strSql += ",tb1.H204102 as tb1_H204102"
        strSql += ",tb1.H204103 as tb1_H204103"
        strSql += ",tb1.H204104 as tb1_H204104"
        strSql += ",tb1.H204105 as tb1_H204105"
        strSql += ",tb1.H204106 as tb1_H204106"
        strSql += ",tb1.H204107 as tb1_H204107"
        strSql += ",tb1.H204108 as tb1_H204108"
        strSql += ",tb1.H204109 as tb1_H204109"
        strSql += ",tb1.H204301 as tb1_H204301"
        strSql += ",tb1.H204302 as tb1_H204302"
        strSql += ",tb1.H204303 as tb1_H204303"
        strSql += ",tb1.H204304 as tb1_H204304"
        strSql += ",tb1.H204305 as tb1_H204305"
        strSql += ",tb1.H204306 as tb1_H204306"
        strSql += ",tb1.H204307 as tb1_H204307"
        strSql += ",tb1.H204308 as tb1_H204308"
        strSql += ",tb1.H204309 as tb1_H204309"
        strSql += ",tb1.H204401 as tb1_H204401"
        strSql += ",tb1.H204402 as tb1_H204402"
        strSql += ",tb1.H204403 as tb1_H204403"
        strSql += ",tb1.H204404 as tb1_H204404"
        strSql += ",tb1.H204405 as tb1_H204405"
        strSql += ",tb1.H204406 as tb1_H204406"
        strSql += ",tb1.H204407 as tb1_H204407"
        strSql += ",tb1.H204408 as tb1_H204408"
        strSql += ",tb1.H204409 as tb1_H204409"
        strSql += ",tb1.H204801 as tb1_H204801"
        strSql += ",tb1.H204802 as tb1_H204802"
        strSql += ",tb1.H204803 as tb1_H204803"
        strSql += ",tb1.H204804 as tb1_H204804"
        strSql += ",tb1.H204805 as tb1_H204805"
        strSql += ",tb1.H204806 as tb1_H204806"
        strSql += ",tb1.H204807 as tb1_H204807"
        strSql += ",tb1.H204808 as tb1_H204808"
        strSql += ",tb1.H204809 as tb1_H204809"
        strSql += ",tb1.H204601 as tb1_H204601"
        strSql += ",tb1.H204602 as tb1_H204602"
        strSql += ",tb1.H204603 as tb1_H204603"
        strSql += ",tb1.H204604 as tb1_H204604"
        strSql += ",tb1.H204605 as tb1_H204605"
        strSql += ",tb1.H204606 as tb1_H204606"
        strSql += ",tb1.H204607 as tb1_H204607"
        strSql += ",tb1.H204608 as tb1_H204608"
        strSql += ",tb1.H204609 as tb1_H204609"
        strSql += ",tb1.H204701 as tb1_H204701"
        strSql += ",tb1.H204702 as tb1_H204702"
        strSql += ",tb1.H204703 as tb1_H204703"
        strSql += ",tb1.H204704 as tb1_H204704"
        strSql += ",tb1.H204705 as tb1_H204705"
        strSql += ",tb1.H204706 as tb1_H204706"
        strSql += ",tb1.H204707 as tb1_H204707"
        strSql += ",tb1.H204708 as tb1_H204708"
        strSql += ",tb1.H204709 as tb1_H204709"
        strSql += ",tb1.H104901 as tb1_H104901"
        strSql += ",tb1.H104902 as tb1_H104902"
        strSql += ",tb1.H104903 as tb1_H104903"
        strSql += ",tb1.H104904 as tb1_H104904"
        strSql += ",tb1.H104905 as tb1_H104905"
        strSql += ",tb1.H104906 as tb1_H104906"
        strSql += ",tb1.H104907 as tb1_H104907"
        strSql += ",tb1.H104908 as tb1_H104908"
        strSql += ",tb1.H104909 as tb1_H104909"
        strSql += ",tb1.H204901 as tb1_H204901"
        strSql += ",tb1.H204902 as tb1_H204902"
        strSql += ",tb1.H204903 as tb1_H204903"
        strSql += ",tb1.H204904 as tb1_H204904"
        strSql += ",tb1.H204905 as tb1_H204905"
        strSql += ",tb1.H204906 as tb1_H204906"
        strSql += ",tb1.H204907 as tb1_H204907"
        strSql += ",tb1.H204908 as tb1_H204908"
        strSql += ",tb1.H204909 as tb1_H204909"
        '保険者から得る情報
        strSql += ",tb2.H3021 as tb2_H3021"
        ' Columns from tb2 follow the same tb2_ alias scheme. They come from the inner-joined
        ' table, so their values are always from the row with the same NENDO, TCD and HCD as tb1.
        strSql += ",tb2.H3023 as tb2_H3023"
        strSql += ",tb2.H3031 as tb2_H3031"
        strSql += ",tb2.H3033 as tb2_H3033"
        strSql += ",tb2.H3171 as tb2_H3171"
        strSql += ",tb2.H3173 as tb2_H3173"
        strSql += ",tb2.H3174 as tb2_H3174"
        strSql += ",tb2.H3178 as tb2_H3178"
        strSql += ",tb2.H3177 as tb2_H3177"
        strSql += ",tb2.H3181 as tb2_H3181"
        strSql += ",tb2.H3183 as tb2_H3183"
        strSql += ",tb2.H3187 as tb2_H3187"
        strSql += ",tb2.H4021 as tb2_H4021"
        strSql += ",tb2.H4023 as tb2_H4023"
        strSql += ",tb2.H4031 as tb2_H4031"
        strSql += ",tb2.H4033 as tb2_H4033"
        strSql += ",tb2.H4171 as tb2_H4171"
        strSql += ",tb2.H4173 as tb2_H4173"
        strSql += ",tb2.H4174 as tb2_H4174"
        strSql += ",tb2.H4178 as tb2_H4178"
        strSql += ",tb2.H4177 as tb2_H4177"
        strSql += ",tb2.H4181 as tb2_H4181"
        strSql += ",tb2.H4183 as tb2_H4183"
        strSql += ",tb2.H4187 as tb2_H4187"
        strSql += ",tb2.H4201 as tb2_H4201"
        strSql += ",tb2.H4203 as tb2_H4203"
        strSql += ",tb2.H4208 as tb2_H4208"
        strSql += ",tb2.H4207 as tb2_H4207"
        strSql += ",tb2.H4205 as tb2_H4205"
        strSql += ",tb2.H4209 as tb2_H4209"
        strSql += ",tb2.H4204 as tb2_H4204"
        strSql += ",tb2.H1191 as tb2_H1191"
        strSql += ",tb2.H2191 as tb2_H2191"
        strSql += ",tb2.H3191 as tb2_H3191"
        strSql += ",tb2.H4191 as tb2_H4191"
        strSql += ",tb2.H5191 as tb2_H5191"
        strSql += ",tb2.H3184 as tb2_H3184"
        strSql += ",tb2.H3188 as tb2_H3188"
        strSql += ",tb2.H4184 as tb2_H4184"
        strSql += ",tb2.H4188 as tb2_H4188"
        strSql += ",tb2.H3179 as tb2_H3179"
        strSql += ",tb2.H3189 as tb2_H3189"
        strSql += ",tb2.H4179 as tb2_H4179"
        strSql += ",tb2.H4189 as tb2_H4189"
        strSql += ",tb2.H4210 as tb2_H4210"
        strSql += ",tb2.H4211 as tb2_H4211"
        strSql += ",tb2.H304001 as tb2_H304001"
        strSql += ",tb2.H304002 as tb2_H304002"
        strSql += ",tb2.H304003 as tb2_H304003"
        strSql += ",tb2.H304004 as tb2_H304004"
        strSql += ",tb2.H304005 as tb2_H304005"
        strSql += ",tb2.H304006 as tb2_H304006"
        strSql += ",tb2.H304007 as tb2_H304007"
        strSql += ",tb2.H304101 as tb2_H304101"
        strSql += ",tb2.H304102 as tb2_H304102"
        strSql += ",tb2.H304103 as tb2_H304103"
        strSql += ",tb2.H304104 as tb2_H304104"
        strSql += ",tb2.H304105 as tb2_H304105"
        strSql += ",tb2.H304106 as tb2_H304106"
        strSql += ",tb2.H304107 as tb2_H304107"
        strSql += ",tb2.H304301 as tb2_H304301"
        strSql += ",tb2.H304302 as tb2_H304302"
        strSql += ",tb2.H304303 as tb2_H304303"
        strSql += ",tb2.H304304 as tb2_H304304"
        strSql += ",tb2.H304305 as tb2_H304305"
        strSql += ",tb2.H304306 as tb2_H304306"
        strSql += ",tb2.H304307 as tb2_H304307"
        strSql += ",tb2.H304401 as tb2_H304401"
        strSql += ",tb2.H304402 as tb2_H304402"
        strSql += ",tb2.H304403 as tb2_H304403"
        strSql += ",tb2.H304404 as tb2_H304404"
        strSql += ",tb2.H304405 as tb2_H304405"
        strSql += ",tb2.H304406 as tb2_H304406"
        strSql += ",tb2.H304407 as tb2_H304407"
        strSql += ",tb2.H304801 as tb2_H304801"
        strSql += ",tb2.H304802 as tb2_H304802"
        strSql += ",tb2.H304803 as tb2_H304803"
        strSql += ",tb2.H304804 as tb2_H304804"
        strSql += ",tb2.H304805 as tb2_H304805"
        strSql += ",tb2.H304806 as tb2_H304806"
        strSql += ",tb2.H304807 as tb2_H304807"
        strSql += ",tb2.H304601 as tb2_H304601"
        strSql += ",tb2.H304602 as tb2_H304602"
        strSql += ",tb2.H304603 as tb2_H304603"
        strSql += ",tb2.H304604 as tb2_H304604"
        strSql += ",tb2.H304605 as tb2_H304605"
        strSql += ",tb2.H304606 as tb2_H304606"
        strSql += ",tb2.H304607 as tb2_H304607"
        strSql += ",tb2.H304701 as tb2_H304701"
        strSql += ",tb2.H304702 as tb2_H304702"
        strSql += ",tb2.H304703 as tb2_H304703"
        strSql += ",tb2.H304704 as tb2_H304704"
        strSql += ",tb2.H304705 as tb2_H304705"
        strSql += ",tb2.H304706 as tb2_H304706"
        strSql += ",tb2.H304707 as tb2_H304707"
        strSql += ",tb2.H404001 as tb2_H404001"
        strSql += ",tb2.H404002 as tb2_H404002"
        strSql += ",tb2.H404003 as tb2_H404003"
        strSql += ",tb2.H404004 as tb2_H404004"
        strSql += ",tb2.H404005 as tb2_H404005"
        strSql += ",tb2.H404006 as tb2_H404006"
        strSql += ",tb2.H404007 as tb2_H404007"
        strSql += ",tb2.H404101 as tb2_H404101"
        strSql += ",tb2.H404102 as tb2_H404102"
        strSql += ",tb2.H404103 as tb2_H404103"
        strSql += ",tb2.H404104 as tb2_H404104"
        strSql += ",tb2.H404105 as tb2_H404105"
        strSql += ",tb2.H404106 as tb2_H404106"
        strSql += ",tb2.H404107 as tb2_H404107"
        strSql += ",tb2.H404301 as tb2_H404301"
        strSql += ",tb2.H404302 as tb2_H404302"
        strSql += ",tb2.H404303 as tb2_H404303"
        strSql += ",tb2.H404304 as tb2_H404304"
        strSql += ",tb2.H404305 as tb2_H404305"
        strSql += ",tb2.H404306 as tb2_H404306"
        strSql += ",tb2.H404307 as tb2_H404307"
        strSql += ",tb2.H404401 as tb2_H404401"
        strSql += ",tb2.H404402 as tb2_H404402"
        strSql += ",tb2.H404403 as tb2_H404403"
        strSql += ",tb2.H404404 as tb2_H404404"
        strSql += ",tb2.H404405 as tb2_H404405"
        strSql += ",tb2.H404406 as tb2_H404406"
        strSql += ",tb2.H404407 as tb2_H404407"
        strSql += ",tb2.H404801 as tb2_H404801"
        strSql += ",tb2.H404802 as tb2_H404802"
        strSql += ",tb2.H404803 as tb2_H404803"
        strSql += ",tb2.H404804 as tb2_H404804"
        strSql += ",tb2.H404805 as tb2_H404805"
        strSql += ",tb2.H404806 as tb2_H404806"
        strSql += ",tb2.H404807 as tb2_H404807"
        strSql += ",tb2.H404601 as tb2_H404601"
        strSql += ",tb2.H404602 as tb2_H404602"
        strSql += ",tb2.H404603 as tb2_H404603"
        strSql += ",tb2.H404604 as tb2_H404604"
        strSql += ",tb2.H404605 as tb2_H404605"
        strSql += ",tb2.H404606 as tb2_H404606"
        strSql += ",tb2.H404607 as tb2_H404607"
        strSql += ",tb2.H404701 as tb2_H404701"
        strSql += ",tb2.H404702 as tb2_H404702"
        strSql += ",tb2.H404703 as tb2_H404703"
        strSql += ",tb2.H404704 as tb2_H404704"
        strSql += ",tb2.H404705 as tb2_H404705"
        strSql += ",tb2.H404706 as tb2_H404706"
        strSql += ",tb2.H404707 as tb2_H404707"
        strSql += ",tb2.H304901 as tb2_H304901"
        strSql += ",tb2.H304902 as tb2_H304902"
        strSql += ",tb2.H304903 as tb2_H304903"
        strSql += ",tb2.H304904 as tb2_H304904"
        strSql += ",tb2.H304905 as tb2_H304905"
        strSql += ",tb2.H304906 as tb2_H304906"
        strSql += ",tb2.H304907 as tb2_H304907"
        strSql += ",tb2.H404901 as tb2_H404901"
        strSql += ",tb2.H404902 as tb2_H404902"
        strSql += ",tb2.H404903 as tb2_H404903"
        strSql += ",tb2.H404904 as tb2_H404904"
        strSql += ",tb2.H404905 as tb2_H404905"
        strSql += ",tb2.H404906 as tb2_H404906"
        strSql += ",tb2.H404907 as tb2_H404907"
        '元号変換
        strSql += ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS GH0013"
        ' Same conversion for H0020 through the gg2 join. If no era row matches, gg2.GENGO is null
        ' and the whole expression becomes null.
        strSql += ", (gg2.GENGO || to_number(to_char(tb1.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0020,'MM'),'99') || '月' || to_number(to_char(tb1.H0020,'DD'),'99') || '日') AS GH0020"
        '和暦
        strSql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSql += ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        ' The master columns come from left joins, so a missing master row leaves these null
        ' instead of dropping the data row.
        strSql += ", hm1.TNM as hm1_TNM"
        strSql += ", hm1.HNM as hm1_HNM"
        strSql += ", tm1.TNM as tm1_TNM"
        ' The older insurer code is shown when it is greater than zero, otherwise the current
        ' code, always as three digits without padding spaces. For example, hcd 305 with oldhcd 0
        ' gives '305', and oldhcd 12 gives '012'. A null oldhcd fails the test and falls through
        ' to hcd.
        strSql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSql += ", jm1.印刷F as jm1_印刷F"
        strSql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is formatted as 24-hour HH:MI:SS, so the report receives text rather than a
        ' time value.
        strSql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        '　【変更箇所】
        strSql += ", gm1.GENGO as gm1_GENGO"
        strSql += ", gm1.SDATE as gm1_SDATE"
        strSql += ", gm2.GENGO as gm2_GENGO"
        strSql += ", gm2.SDATE as gm2_SDATE"
        strSql += ", gm3.GENGO as gm3_GENGO"
        strSql += ", gm3.SDATE as gm3_SDATE"
        '　【変更箇所 end】

        '　【変更箇所】
        Dim wstuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or _
                                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, _
                                 DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is turned into text by VB's default Date-to-String conversion, so the literal's
        ' format follows the server's culture settings.
        strSql += ",'" & wstuki & "' as stuki"
        '　【変更箇所 end】


        strSql += " from HENY08031 as tb1"
        ' An inner join, so a tb1 row without a tb2 row of the same NENDO, TCD and HCD does not
        ' appear in the report at all.
        strSql += " inner join HENY08032 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        strSql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV = 'H' are matched. If more than one matches, the tb1 row
        ' repeats once per match.
        strSql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '　【変更箇所】
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For this one NENDO value, the era is looked up at the date five months later
            ' (2019/06/01) instead of at NENDO itself. The string literal on the If is converted
            ' to a Date for the comparison.
            strSql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Dates are compared as yyyyMMdd strings. Fixed-width digits sort the same way as the
            ' dates themselves, so SDATE <= d AND EDATE >= d selects the era whose range contains
            ' d.
            strSql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' Era lookup for the acquisition month, matching the gm2 columns in the select list.
        strSql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Era lookup for the derived date stuki, using the same wstuki value that was emitted as
        ' the stuki column.
        strSql += " left join GENGO as gm3 on gm3.SDATE <= '" & wstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wstuki.ToString("yyyyMMdd") & "'"
        '　【変更箇所 end】

        '元号変換
        strSql += " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        ' Same lookup for H0020. These gg joins feed the GH0013 and GH0020 expressions in the
        ' select list.
        strSql += " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb1.H0020,'YYYYMMDD') AND gg2.EDATE >= to_char(tb1.H0020,'YYYYMMDD')"

        ' NENDO is compared with the Date field concatenated as text in the default format. The
        ' insurer test keeps either the single selected insurer when gikbn1 is 0, or every insurer
        ' whose master SEL is 1 when gikbn1 is 1. In both cases HCD must also lie between 300 and
        ' 887, so a selected insurer number outside that range returns no rows.
        strSql += "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'" & " " & _
               " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & _
               " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & _
               " and   " & gikbn1.ToString() & " = 0)" & _
               " or ( " & _
               "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & _
               " = 1  and   " & gikbn1.ToString() & "= 1)) " & _
               " and  tb1.HCD between 300 and 887"

        ' Sorted by insurer code, so report rows appear in ascending HCD order.
        strSql += " ORDER BY tb1.hcd "
        strSql += ";"

        ' The SQL string is returned ready to pass to ExecuteSql3 in Page_Load, including the
        ' trailing semicolon.
        Return strSql

    End Function

    ''' <summary>
    ''' Shows two texts as one browser alert by writing a script block into the response output.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Holds the whole script block as it is built up over the next lines.
        Dim strMsg As String

        ' The opening tag, the alert call and the closing tag are assembled in order into one
        ' string before anything is written.
        strMsg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and line breaks, so an exception
        ' message cannot end the quoted alert argument early. The literal \n is not escaped, so
        ' JavaScript reads it as the newline that separates the two texts.
        strMsg &= "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strMsg &= "</script>"
        ' Written directly into the response stream, so the script lands wherever the output
        ' stands at that moment, ahead of any page markup rendered afterwards.
        Response.Write(strMsg)

    End Sub

End Class
