' Builds a SQL query from the session's year, month, prefecture and insurer values and pairs each
' HB03051 row with its HB03052 row. It binds the first result table to the HB35印.rdlc local report
' and returns the rendered PDF as the whole response. Page_Load fills the page fields from the
' session before calling Sql_Select_Set, because the query text depends on them. Errors other than
' the abort raised by Response.End are shown through JMsgBox as a browser alert. The connection
' and DataSet are released in Finally.
Imports Microsoft.Reporting.WebForms
Imports System.Web
Imports System.IO.Stream

Public Class HB35印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Set from Session("Param") on each load; gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ feed
    ''' Sql_Select_Set, so their assignment must come first.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ, gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon
    Dim pm As ClsCommon.Param_Struct = Nothing   'セッション情報

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then 'セッション情報がない場合
            ' The single-argument Redirect ends the response, so the copies below run only when
            ' the session holds parameters.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        guserid = pm.guserid 'ログインユーザーＩＤ
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ '都道府県コード
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ '処理年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ '年
        gdiv = pm.gdiv '各帳票での選択データ（１：速報、４：本算定）を保持。
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1 '一覧画面用引き渡し項目
        gikbn2 = pm.gikbn2 '一覧画面用引き渡し項目
        gikbn3 = pm.gikbn3 '一覧画面用引き渡し項目
        gskbn1 = pm.gskbn1 '一覧画面用引き渡し項目
        gskbn2 = pm.gskbn2 '一覧画面用引き渡し項目
        gskbn3 = pm.gskbn3 '一覧画面用引き渡し項目
        ' Fixed-width parts are concatenated: year 2021/01/01, month 2021/04/01, prefecture 13,
        ' insurer 5, gdiv 4 give "2021"+"202104"+"13"+"005"+"04" = "20212021041300504".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2") '現在ページキー取得


        Dim reportPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/") '経路の取得
        Dim cn_odbc As New OdbcDbIf   'データベース接続
        Dim ds_data As New DataSet("DataSet1")
        Dim vDatasource As New ReportDataSource()

        Dim strSQL As String

        'まずSQL文の設定
        strSQL = Sql_Select_Set()

        Try
            cn_odbc.Connect("kokuho")
            ds_data = cn_odbc.ExecuteSql3(strSQL, -1)

            ' Removes any previously loaded report and data sources before the new path and the
            ' single data source are set.
            ReportViewer1.Reset()
            'Rdlcファイルの場所を指定
            ReportViewer1.LocalReport.ReportPath = reportPath & "HB35印.rdlc"

            ' Must equal the dataset name in the rdlc file for the report to receive the rows.
            vDatasource.Name = "DataSet1"

            vDatasource.Value = ds_data.Tables(0)

            ReportViewer1.LocalReport.DataSources.Add(vDatasource)

            Dim lcReport As LocalReport = ReportViewer1.LocalReport

            ' PDFでレポートのレンダリングを実施する。
            Dim bytEachReport As Byte() = lcReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)


            'PDFを出力する
            Response.ContentType = "Application/pdf"

            'PDF出力結果を出力する。
            Response.BinaryWrite(bytEachReport)

            ' Ends the response by raising ThreadAbortException, which the next Catch deliberately
            ' ignores so a sent PDF is not followed by an alert.
            Response.End()

        Catch evThred As System.Threading.ThreadAbortException
            '何もしない
        Catch ex As Exception
            ' Writes the exception text as a script alert; Finally still disconnects after Exit
            ' Sub.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            cn_odbc.Disconnect()
            ds_data.Dispose()
            vDatasource = Nothing
        End Try

#Disable Warning BC42105 ' 関数はすべてのコード パスで値を返さない
    End Sub 'Page_Load
#Enable Warning BC42105 ' 関数はすべてのコード パスで値を返さない

    Private Function Sql_Select_Set() As String
#Disable Warning BC42105 ' 関数はすべてのコード パスで値を返さない

        Dim strSQL As String
        strSQL = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HB0011 as tb1_HB0011"
        strSQL = strSQL & ",tb1.HB0012 as tb1_HB0012"
        strSQL = strSQL & ",tb1.HB0013 as tb1_HB0013"
        strSQL = strSQL & ",tb1.HB0014 as tb1_HB0014"
        strSQL = strSQL & ",tb1.HB0010 as tb1_HB0010"
        strSQL = strSQL & ",tb1.HB0002 as tb1_HB0002"
        ' The tb2 columns come from the HB03052 row matched in the inner join below.
        strSQL = strSQL & ",tb2.HB011102 as tb2_HB011102"
        strSQL = strSQL & ",tb2.HB011202 as tb2_HB011202"
        strSQL = strSQL & ",tb2.HB011302 as tb2_HB011302"
        strSQL = strSQL & ",tb2.HB011402 as tb2_HB011402"
        ' Four era-year labels, from two years before to one year after gﾈﾝﾄﾞ, with spaces
        ' stripped, are the same literal on every row.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        ' Shows the old insurer code if it is above 0, else the current one, always as three
        ' digits, e.g. 42 becomes "042".
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        ' And is evaluated before Or, so insurers 1-299, 0 or 999 use three months before gﾈﾝｹﾞﾂ
        ' and any other insurer two, e.g. 2021/04/01 gives 2021/01/01 for insurer 5 and 2021/02/01
        ' for insurer 500.
        Dim ｗｎｇ As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Converted with the default Date-to-string rules, so the text depends on server culture,
        ' unlike the yyyyMMdd form used for gm3.
        strSQL = strSQL & ",'" & ｗｎｇ & "' as stuki"

        strSQL = strSQL & " from HB03051 as tb1"
        ' The inner join drops HB03051 rows with no HB03052 row for the same year, prefecture and
        ' DIV/DIV01 value, and repeats a row once per match.
        strSQL = strSQL & " inner join HB03052 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        ' Unlike HB34印2, the insurer is taken from tb1.HCD, so names follow each row's own
        ' insurer.
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only the 状況県F row with HCD 0 and DIV 'H' for the same year and prefecture is joined;
        ' rows stay even when none exists.
        strSQL = strSQL & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        ' For gﾈﾝﾄﾞ equal to 2019/01/01 the gm1 era lookup uses 20190601, five months later; other
        ' years use the year date unchanged.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 and gm3 pick the GENGO rows whose SDATE-EDATE range covers the processing month and
        ' ｗｎｇ, compared as yyyyMMdd text.
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & ｗｎｇ.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & ｗｎｇ.ToString("yyyyMMdd") & "'"

        ' No DIV01 condition here: every matched row of the session year and prefecture is kept,
        ' the prefecture inserted as an unquoted number.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' HB0002 is the last sort key, so rows for one year and prefecture come out in HB0002
        ' order.
        strSQL = strSQL & " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        strSQL = strSQL & ";"

        'Sql文返し
        Return strSQL
#Disable Warning BC42105 ' 関数はすべてのコード パスで値を返さない
    End Function
#Enable Warning BC42105 ' 関数はすべてのコード パスで値を返さない

    'メッセージボックス表示
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim buf As String
        buf = "<script language=javascript>"
        ' Both messages are JavaScript-string encoded so quotes cannot end the literal early; the
        ' literal \n splits them onto two lines in the alert.
        buf = buf & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        buf = buf & "<" & "/script>"
        Response.Write(buf)
    End Sub

End Class
