' Renders one report as a PDF written straight into the response, with no page markup of its own.
' Page_Load copies the login parameters from Session("Param") into the page fields. It then builds
' one SELECT with Sql_Select_Set, fills a DataSet through ODBC, binds its first table to the local
' report H10印.rdlc and writes the rendered bytes. Sql_Select_Set reads the fields Page_Load sets,
' so it must run after them. Errors other than the end-of-response abort are shown through
' JMsgBox.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms

Partial Public Class H10印
    Inherits System.Web.UI.Page

    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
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
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs on every request, so each load queries the database and renders a fresh PDF.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strpath As String
        Dim cn As OdbcDbIf
        Dim ds As System.Data.DataSet
        Dim rds As Microsoft.Reporting.WebForms.ReportDataSource

        'Page　起動時処理
        If Session("Param") Is Nothing Then
            ' Response.Redirect ends the response here, so the code below only runs once pm has
            ' been loaded from Session.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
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
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Physical path of the application root with a trailing separator, so appending
        ' "H10印.rdlc" names the report file in that folder.
        strpath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        cn = New OdbcDbIf
        ' Created up front so ds is never Nothing in the Finally block, even when Connect or the
        ' query throws before ExecuteSql3 replaces it.
        ds = New System.Data.DataSet("DataSet1")
        rds = New Microsoft.Reporting.WebForms.ReportDataSource

        Dim sql As String = Sql_Select_Set()

        Try
            cn.Connect("kokuho")

            'データセットの設定
            ds = cn.ExecuteSql3(sql, -1)

            ' Reset clears any report definition and data sources left from earlier, so only the
            ' one source added below is bound.
            ReportViewer1.Reset()

            '印刷用帳票の設定
            ReportViewer1.LocalReport.ReportPath = strpath + "H10印.rdlc"
            ' The source name must match the data set name inside H10印.rdlc, or the report cannot
            ' find its rows.
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim bytRpt As Byte()
            bytRpt = ReportViewer1.LocalReport.Render(format:="PDF")

            ' レスポンスへ書き出し
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytRpt)
            ' Response.End stops the page by throwing ThreadAbortException. The empty Catch below
            ' swallows it, so a finished download isn't reported as an error.
            Response.End()

        Catch ex As Threading.ThreadAbortException

        Catch ex As Exception
            ' Any other failure, including a query or rendering error, is shown in an alert with
            ' the exception text.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on every path, including the abort raised by Response.End.
            cn.Disconnect()
            ds.Dispose()
            rds = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Builds the report's SELECT: every HENY11 column aliased with a tb1_ prefix, four era-year
    ''' labels, names from the master tables, the status row with DIV 'H', three GENGO lookups and a
    ''' stuki date. It filters to the current year and prefecture, and also restricts which insurers
    ''' are included.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Sql_Select_Set = ""

        Sql_Select_Set = "select "

        Sql_Select_Set += " tb1.H0111 as tb1_H0111"
        Sql_Select_Set += ",tb1.H0134 as tb1_H0134"

        Sql_Select_Set += ",tb1.NENDO as tb1_NENDO"
        Sql_Select_Set += ",tb1.TCD as tb1_TCD"
        Sql_Select_Set += ",tb1.HCD as tb1_HCD"
        Sql_Select_Set += ",tb1.H0112 as tb1_H0112"
        Sql_Select_Set += ",tb1.H0113 as tb1_H0113"
        Sql_Select_Set += ",tb1.H0121 as tb1_H0121"
        Sql_Select_Set += ",tb1.H0122 as tb1_H0122"
        Sql_Select_Set += ",tb1.H0123 as tb1_H0123"
        Sql_Select_Set += ",tb1.H0131 as tb1_H0131"
        Sql_Select_Set += ",tb1.H0132 as tb1_H0132"
        Sql_Select_Set += ",tb1.H0133 as tb1_H0133"
        Sql_Select_Set += ",tb1.H0135 as tb1_H0135"
        Sql_Select_Set += ",tb1.H0211 as tb1_H0211"
        Sql_Select_Set += ",tb1.H0212 as tb1_H0212"
        Sql_Select_Set += ",tb1.H0213 as tb1_H0213"
        Sql_Select_Set += ",tb1.H0221 as tb1_H0221"
        Sql_Select_Set += ",tb1.H0222 as tb1_H0222"
        Sql_Select_Set += ",tb1.H0223 as tb1_H0223"
        Sql_Select_Set += ",tb1.H0231 as tb1_H0231"
        Sql_Select_Set += ",tb1.H0232 as tb1_H0232"
        Sql_Select_Set += ",tb1.H0233 as tb1_H0233"
        Sql_Select_Set += ",tb1.H0235 as tb1_H0235"
        Sql_Select_Set += ",tb1.H0311 as tb1_H0311"
        Sql_Select_Set += ",tb1.H0312 as tb1_H0312"
        Sql_Select_Set += ",tb1.H0313 as tb1_H0313"
        Sql_Select_Set += ",tb1.H0321 as tb1_H0321"
        Sql_Select_Set += ",tb1.H0322 as tb1_H0322"
        Sql_Select_Set += ",tb1.H0323 as tb1_H0323"
        Sql_Select_Set += ",tb1.H0331 as tb1_H0331"
        Sql_Select_Set += ",tb1.H0332 as tb1_H0332"
        Sql_Select_Set += ",tb1.H0333 as tb1_H0333"
        Sql_Select_Set += ",tb1.H0335 as tb1_H0335"
        Sql_Select_Set += ",tb1.H0411 as tb1_H0411"
        Sql_Select_Set += ",tb1.H0412 as tb1_H0412"
        Sql_Select_Set += ",tb1.H0413 as tb1_H0413"
        Sql_Select_Set += ",tb1.H0421 as tb1_H0421"
        Sql_Select_Set += ",tb1.H0422 as tb1_H0422"
        Sql_Select_Set += ",tb1.H0423 as tb1_H0423"
        Sql_Select_Set += ",tb1.H0431 as tb1_H0431"
        Sql_Select_Set += ",tb1.H0432 as tb1_H0432"
        Sql_Select_Set += ",tb1.H0433 as tb1_H0433"
        Sql_Select_Set += ",tb1.H0435 as tb1_H0435"
        Sql_Select_Set += ",tb1.H0511 as tb1_H0511"
        Sql_Select_Set += ",tb1.H0512 as tb1_H0512"
        Sql_Select_Set += ",tb1.H0513 as tb1_H0513"
        Sql_Select_Set += ",tb1.H0521 as tb1_H0521"
        Sql_Select_Set += ",tb1.H0522 as tb1_H0522"
        Sql_Select_Set += ",tb1.H0523 as tb1_H0523"
        Sql_Select_Set += ",tb1.H0531 as tb1_H0531"
        Sql_Select_Set += ",tb1.H0532 as tb1_H0532"
        Sql_Select_Set += ",tb1.H0533 as tb1_H0533"
        Sql_Select_Set += ",tb1.H0535 as tb1_H0535"

        Sql_Select_Set += ",tb1.H0051 as tb1_H0051"
        Sql_Select_Set += ",tb1.H0052 as tb1_H0052"
        Sql_Select_Set += ",tb1.H0053 as tb1_H0053"
        Sql_Select_Set += ",tb1.H0061 as tb1_H0061"
        Sql_Select_Set += ",tb1.H0062 as tb1_H0062"
        Sql_Select_Set += ",tb1.H0063 as tb1_H0063"
        Sql_Select_Set += ",tb1.H0071 as tb1_H0071"
        Sql_Select_Set += ",tb1.H0072 as tb1_H0072"
        Sql_Select_Set += ",tb1.H0073 as tb1_H0073"
        Sql_Select_Set += ",tb1.H0081 as tb1_H0081"
        Sql_Select_Set += ",tb1.H0082 as tb1_H0082"

        Sql_Select_Set += ",tb1.H0234 as tb1_H0234"
        Sql_Select_Set += ",tb1.H0334 as tb1_H0334"
        Sql_Select_Set += ",tb1.H0434 as tb1_H0434"
        Sql_Select_Set += ",tb1.H0534 as tb1_H0534"
        Sql_Select_Set += ",tb1.H0161 as tb1_H0161"
        Sql_Select_Set += ",tb1.H0162 as tb1_H0162"
        Sql_Select_Set += ",tb1.H0261 as tb1_H0261"
        Sql_Select_Set += ",tb1.H0262 as tb1_H0262"
        Sql_Select_Set += ",tb1.H0361 as tb1_H0361"
        Sql_Select_Set += ",tb1.H0362 as tb1_H0362"
        Sql_Select_Set += ",tb1.H0461 as tb1_H0461"
        Sql_Select_Set += ",tb1.H0462 as tb1_H0462"
        Sql_Select_Set += ",tb1.H0561 as tb1_H0561"
        Sql_Select_Set += ",tb1.H0562 as tb1_H0562"

        ' Four constant columns from cm.GetWareki, for two years before, one year before, the year
        ' itself and one year after gﾈﾝﾄﾞ, with spaces removed; the same values appear on every
        ' row.
        Sql_Select_Set += ",'" + (cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "")) + "' as Wareki02"
        Sql_Select_Set += ",'" + (cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "")) + "' as Wareki01"
        Sql_Select_Set += ",'" + (cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "")) + "' as Wareki"
        Sql_Select_Set += ",'" + (cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "")) + "' as Wareki1"

        Sql_Select_Set += ", hm1.TNM as hm1_TNM"
        Sql_Select_Set += ", hm1.HNM as hm1_HNM"
        Sql_Select_Set += ", tm1.TNM as tm1_TNM"
        ' Uses the old insurer code when it is above 0 and the current one otherwise, as three
        ' zero-padded digits; 7 becomes "007", and FM drops the leading sign space that to_char
        ' would add.
        Sql_Select_Set += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        Sql_Select_Set += ", jm1.印刷F as jm1_印刷F"
        Sql_Select_Set += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        Sql_Select_Set += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        Sql_Select_Set += ", gm1.GENGO as gm1_GENGO"
        Sql_Select_Set += ", gm1.SDATE as gm1_SDATE"
        Sql_Select_Set += ", gm2.GENGO as gm2_GENGO"
        Sql_Select_Set += ", gm2.SDATE as gm2_SDATE"
        Sql_Select_Set += ", gm3.GENGO as gm3_GENGO"
        Sql_Select_Set += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the three-month offset applies to insurer numbers 1–299, 0
        ' and 999, and two months applies to all others. With gﾈﾝｹﾞﾂ of 2020-06-01, insurer 5 gets
        ' 2020-03-01 and insurer 300 gets 2020-04-01.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        Sql_Select_Set += ",'" + stuki + "' as stuki"

        Sql_Select_Set = Sql_Select_Set + " from HENY11 as tb1"
        Sql_Select_Set = Sql_Select_Set + " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD" '保険者マスタ
        Sql_Select_Set = Sql_Select_Set + " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        Sql_Select_Set = Sql_Select_Set + " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Only when gﾈﾝﾄﾞ is 2019-01-01 is gm1 matched five months later, at 20190601; every other
        ' year matches on gﾈﾝﾄﾞ itself. A GENGO row is picked when SDATE <= date <= EDATE,
        ' compared as yyyyMMdd text.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            Sql_Select_Set = Sql_Select_Set + " left join GENGO as gm1 on gm1.SDATE <= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "'"
        Else
            Sql_Select_Set = Sql_Select_Set + " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        End If

        ' gm2 finds the era for gﾈﾝｹﾞﾂ and gm3 the era for stuki, using the same range test.
        Sql_Select_Set = Sql_Select_Set + " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        Sql_Select_Set = Sql_Select_Set + " left join GENGO as gm3 on gm3.SDATE <= '" + stuki.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + stuki.ToString("yyyyMMdd") + "'"
        Sql_Select_Set = Sql_Select_Set + "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "'"
        Sql_Select_Set = Sql_Select_Set + "  and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is pasted in as a literal, so the SQL reads e.g. "0 = 0". With 0, only the single
        ' insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is selected; with 1, every insurer of the prefecture whose
        ' 保険者マスタ.SEL is 1; with any other value, no row.
        Sql_Select_Set = Sql_Select_Set + "  and  ((tb1.HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString + "  and   " + gikbn1.ToString + " = 0)"
        Sql_Select_Set = Sql_Select_Set + " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " + gikbn1.ToString + "= 1))"
        ' Applies in both cases, so an HCD outside 1–299, such as 999, never reaches the report.
        Sql_Select_Set = Sql_Select_Set + "  and  tb1.HCD between 001 and 299"

        ' One row per insurer, in ascending HCD order.
        Sql_Select_Set += " ORDER BY tb1.hcd "
        Sql_Select_Set += ";"

    End Function

    ''' <summary>
    ''' Writes an alert script straight into the response instead of registering it with
    ''' ClientScript. Both texts pass through JavaScriptStringEncode, so quotes, backslashes and
    ''' line breaks are escaped for the single-quoted literal.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        Dim strMsg As String = "<script language=javascript>"

        strMsg += "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        strMsg += "<" + "/script>"
        Response.Write(strMsg)
    End Sub

End Class
