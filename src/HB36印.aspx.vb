' Turns one query into a PDF. Page_Load copies the header values out of the Param session struct,
' then calls Sql_Select_Set, which reads those copied fields, so the copy has to come first. It
' runs the query over the kokuho ODBC connection, binds the first result table to HB36印.rdlc and
' writes the rendered bytes as the whole response. Any failure other than the thread abort from
' Response.End reaches the browser through JMsgBox, and Finally closes the connection on every
' path.
Imports Microsoft.Reporting.WebForms
Imports System
Imports System.Web
Imports System.Web.UI

Public Class HB36印

    Inherits Page

    Dim guserid As String

    '画面ＨＥＡＤＥＲ
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date          '年月'
    Dim gﾈﾝﾄﾞ As Date          '年度'

    Dim gdiv As Integer         'Ｈ請求'

    Dim gmenu As String

    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String


    Dim gchkkey As String

    Dim gupdchk(8) As String

    Dim cm As ClsCommon = New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim rptFile As String

        ' Sessionがタイムアウトの場合、ログインページへ遷移
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            '共通ヘッダー退避
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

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

        ' The key is built from fixed-width parts. For example, gﾈﾝﾄﾞ 2019/01/01, gﾈﾝｹﾞﾂ
        ' 2019/06/01, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ 5, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 12 and gdiv 1 give "2019" "201906" "05" "012"
        ' "01", which is "20192019060501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & _
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")


        rptFile = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim db2 As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rds As New ReportDataSource

        Dim sql As String

        sql = Sql_Select_Set()

        Try
            db2.Connect("kokuho")
            ds = db2.ExecuteSql3(sql, -1)

            ' Reset puts the viewer back to its defaults before the path and the data source are
            ' set, so the source list holds only the one added below.
            ReportViewer1.Reset()

            ReportViewer1.LocalReport.ReportPath = rptFile & "HB36印.rdlc"

            ' LocalReport matches data sources by name, so this must equal the dataset name
            ' declared in HB36印.rdlc.
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim bytes() As Byte
            bytes = ReportViewer1.LocalReport.Render("PDF")
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)

            ds.Dispose()
            rds = Nothing

            ' Response.End throws ThreadAbortException, which the first Catch takes; dispose
            ' comes first because nothing after this runs.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException
            'PDFを表示した場合、このExceptionがスローされる。無視。
        Catch ex As Exception
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' This also runs after a successful render, because the ThreadAbortException raised by
            ' Response.End still passes through Finally.
            db2.Disconnect()
        End Try


    End Sub

    Private Function Sql_Select_Set() As String
        Dim sql As String = ""

        sql = "select "
        sql = sql & " tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HB0011 as tb1_HB0011"
        sql = sql & ",tb1.HB0012 as tb1_HB0012"
        sql = sql & ",tb1.HB0013 as tb1_HB0013"
        sql = sql & ",tb1.HB0014 as tb1_HB0014"
        sql = sql & ",tb1.HB0010 as tb1_HB0010"
        sql = sql & ",tb1.HB0002 as tb1_HB0002"

        sql = sql & ",tb2.HB011102 as tb2_HB011102"
        sql = sql & ",tb2.HB011202 as tb2_HB011202"
        sql = sql & ",tb2.HB011302 as tb2_HB011302"
        sql = sql & ",tb2.HB011402 as tb2_HB011402"

        ' These four constant columns carry the text GetWareki returns, with spaces removed, for
        ' gﾈﾝﾄﾞ two years back, one year back, the year itself and one year ahead. With gﾈﾝﾄﾞ
        ' 2019/01/01 the inputs are the 1 January dates of 2017, 2018, 2019 and 2020.
        sql = sql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        sql = sql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        sql = sql & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        sql = sql & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        sql = sql & ", hm1.TNM as hm1_TNM"
        sql = sql & ", hm1.HNM as hm1_HNM"
        sql = sql & ", tm1.TNM as tm1_TNM"
        ' A positive oldhcd takes precedence over hcd. FM000 zero-pads to three digits with no
        ' leading blank, so hcd 7 with oldhcd 0 yields "007".
        sql = sql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sql = sql & ", jm1.印刷F as jm1_印刷F"
        sql = sql & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sql = sql & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        sql = sql & ", gm1.GENGO as gm1_GENGO"
        sql = sql & ", gm1.SDATE as gm1_SDATE"

        sql = sql & ", gm2.GENGO as gm2_GENGO"
        sql = sql & ", gm2.SDATE as gm2_SDATE"

        sql = sql & ", gm3.GENGO as gm3_GENGO"
        sql = sql & ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the test is true for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ from 0 to 299 and for
        ' 999. Those values set sysym three months before gﾈﾝｹﾞﾂ, and any other value sets it two
        ' months before. With gﾈﾝｹﾞﾂ 2020/06/01, 216 gives 2020/03/01 and 300 gives 2020/04/01.
        ' The date goes out both as the stuki column and as the gm3 lookup date.
        Dim sysym As Date

        '20200414↓　216→4月の場合には対象月を1ヶ月ずつ減らす対応
        sysym = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                    DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        '20200414↑
        sql = sql & ",'" & sysym & "' as stuki"

        sql = sql & " from HB03061 as tb1"
        sql = sql & " inner join HB03062 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"

        sql = sql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql = sql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        sql = sql & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        ' Each GENGO join picks rows whose SDATE..EDATE range covers a yyyyMMdd date. For gm1, a
        ' gﾈﾝﾄﾞ of 2019/01/01 is moved five months on to 20190601, and any other gﾈﾝﾄﾞ is used as
        ' it is.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '２０１９年の時
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", +5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", +5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        sql = sql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sql = sql & " left join GENGO as gm3 on gm3.SDATE <= '" & sysym.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & sysym.ToString("yyyyMMdd") & "'"

        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        sql = sql & " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        sql = sql & ";"

        Sql_Select_Set = sql

    End Function

    ''' <summary>
    ''' JavaScriptStringEncode escapes quotes and line breaks, so neither message can close the
    ''' alert's string literal early. The "\n" between them is read by JavaScript as a line break.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim sb As String = "<script language=javascript>"

        sb = sb + "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        sb = sb + "</script>"
        Response.Write(sb)
    End Sub

End Class
