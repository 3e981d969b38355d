' Produces a PDF error-check report for one prefecture and insurer, rendered through HJERR印2.rdlc.
' Session Param values are copied into fields, and Sql_Select_Set turns them into a filtered query
' run on the "kokuho" connection. The first result table is bound as DataSet1 and rendered to PDF
' bytes written to the response. On failure LogWrite records the client, session and user context,
' and a registered script alerts the user and closes the window.
Imports System.Web

Public Class HJERR印2
    Inherits System.Web.UI.Page

    Dim guserid As String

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
            pm = Session("Param")
        End If

        ' guserid is copied here so that LogWrite can name the user.
        guserid = pm.guserid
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
            ReportViewer1.LocalReport.ReportPath = sPath & "HJERR印2.rdlc"

            rdsReport.Name = "DataSet1"
            rdsReport.Value = dsReport.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rdsReport)

            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"

            Response.BinaryWrite(bytes)
            ' The ThreadAbortException from Response.End is swallowed below, so a successful
            ' render is not logged.
            Response.End()

        Catch exTh As Threading.ThreadAbortException

        Catch ex As Exception
            LogWrite("HJERR印2", System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
            Dim buf As New System.Text.StringBuilder
            buf.Append("function ExceptionClose() {")
            buf.Append(" alert('Page_Load \n印刷画面起動時にエラーが発生しました。');")
            buf.Append(" window.close();")
            buf.Append("}")
            ' Script blocks and startup scripts are registered separately, so sharing the key
            ' "ExceptionClose" does not conflict. The function is defined first and then called at
            ' startup.
            ClientScript.RegisterClientScriptBlock(Me.GetType, "ExceptionClose", buf.ToString, True)
            ClientScript.RegisterStartupScript(Me.GetType, "ExceptionClose", "ExceptionClose();", True)
        Finally
            dbDif.Disconnect()
            dsReport.Dispose()
            rdsReport = Nothing
        End Try

    End Sub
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
        ' Select list and joins match HJERR印. The filters below are what differ.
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

        ' When the year equals the literal, GENGO is matched at five months later ("20190601"),
        ' otherwise at the year date itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sSql = sSql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sSql = sSql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        sSql = sSql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        '----- 2019/08/20 --->
        If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 888 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999 Then
            sSql = sSql & "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  And  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        Else
            ' Doubling single quotes keeps gskbn1 inside its SQL string literal.
            sSql = sSql & "  where (Select ﾁｪｯｸF from 状況F where  NENDO = tb1.NENDO  And  TCD = tb1.TCD  And  HCD = tb1.HCD  And  DIV =  '" & Replace(gskbn1, "'", "''") & "') = 1 And  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  And  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        End If
        '<--- 2019/08/20 -----
        If Not (gikbn2 = 0) Then
            sSql = sSql & "  And  tb1.KBN =  " & gikbn2.ToString
        End If
        ' An empty gskbn3 means no 正誤 filter. In VB, Nothing <> "" is False, so Nothing also skips
        ' the filter.
        If gskbn3 <> "" Then
            sSql = sSql & "  And  tb1.正誤 =  '" & Replace(gskbn3, "'", "''") & "'"

        End If
        sSql = sSql & "  order by tb1.tcd,tb1.hcd,tb1.kbn,tb1.errcd,tb1.tuki"

        sSql = sSql & ";"

        Return sSql
    End Function
    ''' <summary>
    ''' The message is written straight into the response. JavaScriptStringEncode escapes quotes and
    ''' line breaks so both parts stay inside the alert string. The "\n" between them is a
    ''' JavaScript newline escape.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)                                                          '2/23

        Dim sTmp = "<script language=javascript>"
        sTmp = sTmp & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        sTmp = sTmp & "</script>"
        Response.Write(sTmp)

    End Sub
    ''' <summary>
    ''' Formats one log line with client IP, browser name and version, session ID, user,
    ''' class_method, the exception source and its message.
    ''' </summary>
    Private Sub LogWrite(ByVal ClassName As String, ByVal FunctionName As String, ByVal ex As Exception)
        ' ---20150611---
        Dim Userip = System.Web.HttpContext.Current.Request.UserHostAddress
        Dim Browser As String = Request.Browser.Browser & Request.Browser.Version
        Dim SSID As String = String.Empty
        Dim User As String = guserid
        Const BASE_MSG As String = "USERIP={0} BROWSER={1} SSID={2} USER={3} {4}_{5}  {6}: {7}"

        ' An empty guserid falls back to the session's USERID. A guserid of Nothing is not equal
        ' to String.Empty, so it gets no fallback.
        If String.Empty.Equals(User) AndAlso Not Session("USERID") Is Nothing Then
            User = CType(Session("USERID"), String)
        End If
        ' SSID stays empty when there is no session.
        If Not Session Is Nothing Then
            SSID = Session.SessionID
        End If
        cm.LogWrite(String.Format(BASE_MSG, Userip, Browser, SSID, User, ClassName, FunctionName, ex.Source, ex.Message))

    End Sub
End Class
