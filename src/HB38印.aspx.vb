' Renders the report HB38印.rdlc as a PDF and sends it as the whole response. Page_Load copies the
' session Param_Struct into page fields first, because Sql_Select_Set reads those fields directly
' to build its SELECT text. The first table of the query result is bound to the report under the
' name DataSet1. Any failure other than the end-of-response abort becomes a script alert from
' JMsgBox instead of a PDF.
Imports System.Web.UI

Public Class HB38印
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
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Session情報取得 
        If Session("Param") Is Nothing Then
            ' Redirect with only a URL ends the response by throwing ThreadAbortException, so the
            ' copying below runs only when a Param_Struct is in the session.
            Response.Redirect("../VELDANIA/login.aspx?mode=timeout")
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

        ' Fixed-width parts are joined as text: gﾈﾝﾄﾞ 2020-04-01, gﾈﾝｹﾞﾂ 2020-06-01,
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ 5, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 12 and gdiv 1 give 20202020060501201.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        Dim RptPath_room As String = Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim db As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim ds1 As New Microsoft.Reporting.WebForms.ReportDataSource

        Dim strSql1 As String
        strSql1 = Sql_Select_Set()

        Try
            db.Connect("kokuho")
            ds = db.ExecuteSql3(strSql1, -1)
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = RptPath_room + "HB38印.rdlc"
            ' This name must match the data set named inside the .rdlc, or rendering fails because
            ' no data was supplied for it.
            ds1.Name = "DataSet1"
            ds1.Value = ds.Tables(0)

            ReportViewer1.LocalReport.DataSources.Add(ds1)
            Dim byte1 As Byte()
            byte1 = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(byte1)
            ' End throws ThreadAbortException, which the first Catch below swallows so a PDF that
            ' was sent gets no error alert after it; Finally still runs.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            JMsgBox("Page_Load", ex.Message)
        Finally
            db.Disconnect()
            ds.Dispose()
            ds1 = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds one SELECT as text, with the page fields spliced in as literals. Computed labels
    ''' become constant columns, so every row carries them to the report.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim rtn As String = ""

        rtn = "select "
        rtn &= " tb1.NENDO as tb1_NENDO"
        rtn &= ",tb1.TCD as tb1_TCD"
        rtn &= ",tb1.HB0011 as tb1_HB0011"
        rtn &= ",tb1.HB0012 as tb1_HB0012"
        rtn &= ",tb1.HB0013 as tb1_HB0013"
        rtn &= ",tb1.HB0014 as tb1_HB0014"
        rtn &= ",tb1.HB0010 as tb1_HB0010"
        rtn &= ",tb1.HB0002 as tb1_HB0002"
        rtn &= ",tb2.HB011102 as tb2_HB011102"
        rtn &= ",tb2.HB011202 as tb2_HB011202"
        rtn &= ",tb2.HB011302 as tb2_HB011302"
        rtn &= ",tb2.HB011402 as tb2_HB011402"
        rtn &= ",tb2.HB021103 as tb2_HB021103"
        rtn &= ",tb2.HB021203 as tb2_HB021203"
        rtn &= ",tb2.HB021303 as tb2_HB021303"
        rtn &= ",tb2.HB021403 as tb2_HB021403"
        rtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        rtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        rtn &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        rtn &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        rtn &= ", hm1.TNM as hm1_TNM"
        rtn &= ", hm1.HNM as hm1_HNM"
        rtn &= ", tm1.TNM as tm1_TNM"
        ' A positive oldhcd wins over hcd, and both print as three zero-padded digits, so oldhcd 7
        ' gives 007. An oldhcd of 0 or NULL falls back to hcd.
        rtn &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        rtn &= ", jm1.印刷F as jm1_印刷F"
        rtn &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        rtn &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        rtn &= ", gm1.GENGO as gm1_GENGO"
        rtn &= ", gm1.SDATE as gm1_SDATE"
        rtn &= ", gm2.GENGO as gm2_GENGO"
        rtn &= ", gm2.SDATE as gm2_SDATE"
        rtn &= ", gm3.GENGO as gm3_GENGO"
        rtn &= ", gm3.SDATE as gm3_SDATE"
        Dim stuki As Date
        ' And binds tighter than Or, so the test is 1 to 299, or 0, or 999. Those values step back
        ' three months from gﾈﾝｹﾞﾂ and all others two, so 2020-06-01 gives 2020-03-01 for 100 and
        ' 2020-04-01 for 300.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        rtn &= ",'" & stuki & "' as stuki"
        rtn &= " from HB03081 as tb1"
        ' The inner join keeps only tb1 rows that have a tb2 row with the same NENDO and TCD and a
        ' DIV01 equal to tb1.DIV. The left joins keep those rows even without master rows, leaving
        ' those columns NULL.
        rtn &= " inner join HB03082 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        rtn &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        rtn &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        rtn &= " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        ' When gﾈﾝﾄﾞ is exactly 2019/01/01, gm1 looks up 20190601, five months later; otherwise it
        ' looks up gﾈﾝﾄﾞ itself. Each GENGO join compares yyyyMMdd text against SDATE and EDATE.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            rtn &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            rtn &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        rtn &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        rtn &= " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        rtn &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        rtn &= " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        rtn &= ";"

        Return rtn
    End Function


    ''' <summary>
    ''' The \n in this VB string reaches JavaScript as an escape and splits the alert into two
    ''' lines. JavaScriptStringEncode escapes quotes and control characters so neither message can
    ''' end the string literal.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim ViewStr As String = "<script language=javascript>"
        ViewStr += "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        ViewStr += "</" + "script>"
        Response.Write(ViewStr)
    End Sub

End Class
