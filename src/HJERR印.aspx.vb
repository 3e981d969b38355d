' Produces a PDF error-check report. It reads the shared Param settings from the session into
' fields. From those fields it builds a query over HJERR joined to insurer, prefecture and GENGO
' tables, and runs the query on the "kokuho" connection. The first result table feeds HJERR印.rdlc,
' and the rendered bytes go straight into the response. Sql_Select_Set must run after the fields
' are copied in Page_Load. Unload writes the Param back to the session with gikbn1 reset to 0.
Imports System.Web
Imports System.Web.UI        '20150707

Public Class HJERR印
    Inherits System.Web.UI.Page

    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer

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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        '20150531
        If Not (Session("Param")) Is Nothing Then
            ' Without a session Param, pm keeps its freshly created default values.
            pm = Session("Param")
        End If

        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ    ' --- 20190820 ---
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv

        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        Dim sPath As String
        ' The physical application root, where the .rdlc file is looked up.
        sPath = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim dbDif As New OdbcDbIf
        Dim dsReport As New DataSet("DataSet1")
        Dim rdsReport As New Microsoft.Reporting.WebForms.ReportDataSource

        Dim sSql As String

        sSql = Sql_Select_Set()

        Try

            dbDif.Connect("kokuho")

            dsReport = dbDif.ExecuteSql3(sSql, -1)

            ReportViewer1.Reset()
            ' Reset clears earlier report state, so only the data source added below is bound.
            ReportViewer1.LocalReport.ReportPath = sPath & "HJERR印.rdlc"

            ' The ReportDataSource name must match the dataset name in the report definition, or
            ' the report gets no rows.
            rdsReport.Name = "DataSet1"
            rdsReport.Value = dsReport.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rdsReport)

            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"

            Response.BinaryWrite(bytes)
            ' Response.End ends the request by raising ThreadAbortException. The empty handler
            ' below keeps this normal end out of the error log.
            Response.End()                                                                                                      '7/4

        Catch exTh As Threading.ThreadAbortException

        Catch ex As Exception
            cm.LogWrite(String.Format("{0}  {1} ({2})", "Page_Load", "例外が発生しました", ex.Message))
            ' On failure the popup shows an alert and closes its own window instead of showing a
            ' broken page.
            ClientScript.RegisterStartupScript(Me.GetType, "ExceptionClose", "alert('Page_Load \n印刷画面起動時にエラーが発生しました。'); window.close();", True)
        Finally
            dbDif.Disconnect()
            dsReport.Dispose()
            rdsReport = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' gikbn1 goes into the query as a constant column, so every row carries it to the report.
    ''' hm1_hcd uses oldhcd when it is positive, otherwise hcd, zero-padded to three digits, so 7
    ''' becomes "007".
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sSql As String = ""

        sSql = "select "

        sSql = sSql & " tb1.TCD as tb1_TCD"
        sSql = sSql & ",tb1.HCD as tb1_HCD"
        sSql = sSql & ",tb1.NENDO as tb1_NENDO"
        sSql = sSql & ",tb1.TUKI as tb1_TUKI"
        sSql = sSql & ",tb1.ERRCD as tb1_ERRCD"
        sSql = sSql & ",tb1.様式 as tb1_様式"
        sSql = sSql & ",tb1.ﾁｪｯｸ内容 as tb1_ﾁｪｯｸ内容"
        sSql = sSql & ",tb1.左辺 as tb1_左辺"
        sSql = sSql & ",tb1.右辺 as tb1_右辺"
        sSql = sSql & ",tb1.正誤 as tb1_正誤"
        sSql = sSql & "," & gikbn1.ToString & " as tb1_GNKBN"                                                   '　機番区分

        sSql = sSql & ", hm1.TNM as hm1_TNM"
        sSql = sSql & ", hm1.HNM as hm1_HNM"
        sSql = sSql & ", tm1.TNM as tm1_TNM"
        sSql = sSql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        sSql = sSql & ", gm1.GENGO as gm1_GENGO"
        sSql = sSql & ", gm1.SDATE as gm1_SDATE"

        sSql = sSql & ", gm2.GENGO as gm2_GENGO"
        sSql = sSql & ", gm2.SDATE as gm2_SDATE"

        sSql = sSql & " from HJERR as tb1"
        sSql = sSql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSql = sSql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' The string literal is converted to a Date for the comparison. When the year field equals
        ' it, the GENGO row is matched at five months later, "20190601". Otherwise the year date
        ' itself is used. A left join leaves the gm1 columns null if no GENGO row covers the date.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sSql = sSql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sSql = sSql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' The month date picks its own GENGO row independently of the year lookup.
        sSql = sSql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        ' No prefecture or insurer filter applies here. Every HJERR row with a non-empty error
        ' code is listed, grouped by prefecture, insurer, KBN, error code, then month.
        sSql = sSql & " where errcd <> '' order by tb1.tcd , tb1.hcd , tb1.kbn , tb1.errcd , tb1.tuki"

        sSql = sSql & ";"

        Return sSql
    End Function

    Private Sub HJERR印_Unload(sender As Object, e As EventArgs) Handles Me.Unload
        Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

        Try

            ' Clearing gikbn1 in the session keeps the next page from inheriting this report's
            ' value.
            pm.gikbn1 = 0                                                                                               '機番区分の初期化
            Session("Param") = pm

        Catch oExcept As Exception
            cm.LogWrite(String.Format("{0}  {1} ({2})", methodName, "例外が発生しました", oExcept.Message))
            Throw oExcept
        End Try
    End Sub
End Class
