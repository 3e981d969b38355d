' Produces a PDF report from the HENY112 table for one year, one 都道府県 code and one or more 保険者
' codes. Page_Load first copies the session parameters into the page fields. Sql_Select_Set then
' reads those fields to build a single SQL string. That SQL runs over ODBC, and its first result
' table is bound as DataSet1 to the H1002印.rdlc local report. The report is rendered to PDF bytes
' and written straight to the response, and any failure other than the end-of-response abort is
' shown as a browser alert through JMsgBox.
Imports System.Math
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms

Public Class H1002印
    Inherits System.Web.UI.Page
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer '//定数
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer   '//定数
    Private gﾈﾝｹﾞﾂ As Date    '//定数
    Private gﾈﾝﾄﾞ As Date    '//定数
    Private gdiv As Integer
    Private gmenu As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String
    Private gupdchk(8) As String
    '//---共通クラス Common.vbのインスタンス作成
    Private cm As New ClsCommon
    Private pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        'セッションタイムアウト確認
        If Session.Item("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response with a ThreadAbortException, so
            ' the rest of Page_Load does not run when the session has no Param.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Replaces the empty Param_Struct created by the field initializer, so every g field
            ' below reflects the logged-in session.
            pm = Session.Item("Param")
        End If

        '//③変数定義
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
        ' Worked example: gﾈﾝﾄﾞ 2020/04/01, gﾈﾝｹﾞﾂ 2021/03/01, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ 5, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 12
        ' and gdiv 1 give "2020" & "202103" & "05" & "012" & "01" = "20202021030501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' The .rdlc file is looked up in the physical application root folder.
        Dim folderPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        '// DBクラスのインスタンス作成
        Dim db1 As New OdbcDbIf
        Dim ds1 As New DataSet("DataSet1")
        Dim rds1 As New ReportDataSource
        '#Sql Set
        Dim strsql1 As String
        ' Must come after the field copies above, because Sql_Select_Set reads those fields
        ' directly.
        strsql1 = Sql_Select_Set()
        Try
            '//DB接続
            db1.Connect("kokuho")
            'select実行関数
            ds1 = db1.ExecuteSql3(strsql1, -1)
            '#クリア
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = folderPath & "H1002印.rdlc"

            ' The ReportDataSource name has to match the dataset name defined inside the .rdlc, or
            ' the report fails to find its data.
            rds1.Name = "DataSet1"
            rds1.Value = ds1.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds1)
            '#PDF出力
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises a ThreadAbortException; the empty Catch right after it swallows
            ' that exception, so a successful download is not reported as an error.
            Response.End()

        Catch oExcept As Threading.ThreadAbortException
        Catch oExcept As Exception
            '### EXCEPTION
            JMsgBox("Page_Load", oExcept.Message)
        Finally
            '//DB切断
            db1.Disconnect()
            ' If the query threw, ds1 is still the empty DataSet created above, so Dispose still
            ' has an object to work on.
            ds1.Dispose()
            rds1 = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Builds the whole query as one string, with the page fields embedded as literals rather than
    ''' parameters. Every row therefore also carries the computed era and month values as constant
    ''' columns.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strsql As String = ""

        ''#ＳＱＬ選択
        strsql = "select "
        strsql += " tb1.H0111 as tb1_H0111"
        strsql += ",tb1.H0134 as tb1_H0134"
        strsql += ",tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.H0112 as tb1_H0112"
        strsql += ",tb1.H0113 as tb1_H0113"
        strsql += ",tb1.H0121 as tb1_H0121"
        strsql += ",tb1.H0122 as tb1_H0122"
        strsql += ",tb1.H0123 as tb1_H0123"
        strsql += ",tb1.H0131 as tb1_H0131"
        strsql += ",tb1.H0132 as tb1_H0132"
        strsql += ",tb1.H0133 as tb1_H0133"
        strsql += ",tb1.H0135 as tb1_H0135"

        strsql += ",tb1.H0211 as tb1_H0211"
        strsql += ",tb1.H0212 as tb1_H0212"
        strsql += ",tb1.H0213 as tb1_H0213"
        strsql += ",tb1.H0221 as tb1_H0221"
        strsql += ",tb1.H0222 as tb1_H0222"
        strsql += ",tb1.H0223 as tb1_H0223"
        strsql += ",tb1.H0231 as tb1_H0231"
        strsql += ",tb1.H0232 as tb1_H0232"
        strsql += ",tb1.H0233 as tb1_H0233"
        strsql += ",tb1.H0235 as tb1_H0235"

        strsql += ",tb1.H0311 as tb1_H0311"
        strsql += ",tb1.H0312 as tb1_H0312"
        strsql += ",tb1.H0313 as tb1_H0313"
        strsql += ",tb1.H0321 as tb1_H0321"
        strsql += ",tb1.H0322 as tb1_H0322"
        strsql += ",tb1.H0323 as tb1_H0323"
        strsql += ",tb1.H0331 as tb1_H0331"
        strsql += ",tb1.H0332 as tb1_H0332"
        strsql += ",tb1.H0333 as tb1_H0333"
        strsql += ",tb1.H0335 as tb1_H0335"

        strsql += ",tb1.H0411 as tb1_H0411"
        strsql += ",tb1.H0412 as tb1_H0412"
        strsql += ",tb1.H0413 as tb1_H0413"
        strsql += ",tb1.H0421 as tb1_H0421"
        strsql += ",tb1.H0422 as tb1_H0422"
        strsql += ",tb1.H0423 as tb1_H0423"
        strsql += ",tb1.H0431 as tb1_H0431"
        strsql += ",tb1.H0432 as tb1_H0432"
        strsql += ",tb1.H0433 as tb1_H0433"
        strsql += ",tb1.H0435 as tb1_H0435"

        strsql += ",tb1.H0511 as tb1_H0511"
        strsql += ",tb1.H0512 as tb1_H0512"
        strsql += ",tb1.H0513 as tb1_H0513"
        strsql += ",tb1.H0521 as tb1_H0521"
        strsql += ",tb1.H0522 as tb1_H0522"
        strsql += ",tb1.H0523 as tb1_H0523"
        strsql += ",tb1.H0531 as tb1_H0531"
        strsql += ",tb1.H0532 as tb1_H0532"
        strsql += ",tb1.H0533 as tb1_H0533"
        strsql += ",tb1.H0535 as tb1_H0535"

        strsql += ",tb1.H0234 as tb1_H0234"
        strsql += ",tb1.H0334 as tb1_H0334"
        strsql += ",tb1.H0434 as tb1_H0434"
        strsql += ",tb1.H0534 as tb1_H0534"
        ''#和暦生成
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strsql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        strsql += ", hm1.TNM as hm1_TNM"
        strsql += ", hm1.HNM as hm1_HNM"

        strsql += ", tm1.TNM as tm1_TNM"
        ' Gives a three-digit code, taking oldhcd when it is positive. For example, oldhcd 7 gives
        ' '007', and oldhcd 0 falls back to hcd.
        strsql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" ''#処理名:2006.10.04
        strsql += ", jm1.印刷F as jm1_印刷F"
        strsql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strsql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strsql += ", gm1.GENGO as gm1_GENGO"
        strsql += ", gm1.SDATE as gm1_SDATE"

        strsql += ", gm2.GENGO as gm2_GENGO"
        strsql += ", gm2.SDATE as gm2_SDATE"

        strsql += ", gm3.GENGO as gm3_GENGO"
        strsql += ", gm3.SDATE as gm3_SDATE"
        ''#処理月
        Dim shoribi As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The Date is turned into text with the current culture's default format, unlike the
        ' yyyyMMdd strings used in the joins.
        strsql += ",'" & shoribi & "' as stuki"


        ' Left joins keep every HENY112 row even without a matching master row; the joined columns
        ' are then null.
        strsql += " from HENY112 as tb1"
        strsql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strsql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' When the year is 2019/01/01, the lookup date becomes 2019/06/01, and 20190601 is used as
        ' both range bounds. A GENGO join repeats a HENY112 row once for each GENGO range
        ' containing the date.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ''#和暦マスタ結合 #対象年度は年度途中の令和反映のため、5カ月進める
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ''#和暦マスタ結合
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 resolves the era for gﾈﾝｹﾞﾂ, and gm3 resolves it for the shifted month computed
        ' above.
        strsql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsql += " left join GENGO as gm3 on gm3.SDATE <= '" & shoribi.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & shoribi.ToString("yyyyMMdd") & "'"

        ' When gikbn1 is 0, only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept. When gikbn1 is 1,
        ' all rows whose 保険者マスタ SEL is 1 are kept. Any other gikbn1 value matches nothing, and the
        ' HCD 300 to 887 range applies in every case, so gikbn1 0 with code 120 returns no rows.
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"    'キー情報
        ''#ORDER文
        strsql += " ORDER BY tb1.hcd "
        strsql += ";"

        Return strsql
    End Function

    ''' <summary>
    ''' Writes an alert script into the response body. JavaScriptStringEncode escapes quotes in both
    ''' messages so they cannot end the string literal early, and the \n escape shows them on two
    ''' lines.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim jsstr As String = ""
        jsstr = "<script language=javascript>"
        jsstr += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        jsstr += "</script>"
        Response.Write(jsstr)
    End Sub
End Class
