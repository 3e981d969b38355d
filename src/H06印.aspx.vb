' Serves a PDF report for one prefecture, fiscal year and set of insurers. Page_Load copies the
' request parameters from the session Param structure into page fields. Sql_Select_Set reads those
' fields to build one SELECT over HENY071 and its master and era tables. The page then binds the
' result to a local RDLC report, renders it to PDF and writes the bytes straight to the response.
' Errors other than the thread abort from Response.End are shown in a browser alert through
' JMsgBox.
Imports Microsoft.Reporting.WebForms
Imports System.Threading
Imports System.Data.Odbc

Public Class H06印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields are refilled from the session on every request, and Sql_Select_Set reads them,
    ''' so it must run after Page_Load has copied them.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer

    Private gﾈﾝｹﾞﾂ As DateTime
    Private gﾈﾝﾄﾞ As DateTime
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
    Private cm As New ClsCommon
    ''' <summary>
    ''' Starts as an empty default instance and is replaced by the structure stored under
    ''' Session("Param").
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing Param means the session has expired, so the user is redirected to the login
        ' page with mode=timeout.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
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

        ' Concatenates year, year-month, prefecture (2 digits), insurer (3 digits) and division (2
        ' digits); for example 2019, 2019-05, 13, 5 and 1 give "20192019051300501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        Dim appPath As String
        appPath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & _
                                                                      "/")
        Dim MainLN As New OdbcDbIf
        Dim MainDS As New DataSet("DataSet1")
        Dim DSS As New ReportDataSource

        Dim sql1 As String = Sql_Select_Set()
        Try
            MainLN.Connect("kokuho")
            MainDS = MainLN.ExecuteSql3(sql1, -1)

            ReportViewer1.Reset()
            ' Reset clears the previous report definition and data sources before the report path
            ' is set.
            ReportViewer1.LocalReport.ReportPath = appPath & "H06印.rdlc"

            ' This name must match the dataset name defined in H06印.rdlc, or the report cannot
            ' find its rows.
            DSS.Name = "DataSet1"
            DSS.Value = MainDS.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(DSS)

            Dim bytes() As Byte = ReportViewer1.LocalReport.Render( _
            "PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, so the cleanup lines below it are skipped;
            ' the Finally block still disconnects, and the first Catch swallows the abort.
            Response.End()

            MainLN.Disconnect()
            MainDS.Dispose()
            DSS = Nothing
        Catch ex As Threading.ThreadAbortException
            'なにもしない

        Catch ex As Exception
            ' Any other failure is shown to the browser as an alert instead of a PDF.
            Call JMsgBox("Page_Load", ex.Message)
        Finally
            MainLN.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the SQL text by assigning to the function name; all filter values are concatenated
    ''' directly into the string.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sql As String = ""

        sql = "select "

        'カラムタイトル用          
        sql += " tb1.H0021 as tb1_H0021" & _
          ",tb1.H0031 as tb1_H0031" & _
          ",tb1.H0032 as tb1_H0032" & _
          ",tb1.H0033 as tb1_H0033" & _
          ",tb1.H0041 as tb1_H0041" & _
          ",tb1.H0043 as tb1_H0043" & _
          ",tb1.H0061 as tb1_H0061" & _
          ",tb1.H0071 as tb1_H0071" & _
          ",tb1.H0073 as tb1_H0073" & _
          ",tb1.H0081_A as tb1_H0081_A" & _
          ",tb1.H0122 as tb1_H0122" & _
          ",tb1.H0074 as tb1_H0074" & _
          ",tb1.H0154 as tb1_H0154" & _
          ",tb1.H0011 as tb1_H0011" & _
          ",tb1.H0012 as tb1_H0012" & _
          ",tb1.H0013 as tb1_H0013" & _
          ",tb1.H0051 as tb1_H0051" & _
          ",tb1.H0052 as tb1_H0052" & _
          ",tb1.H0112 as tb1_H0112" & _
          ",tb1.NENDO as tb1_NENDO" & _
          ",tb1.TCD as tb1_TCD" & _
          ",tb1.HCD as tb1_HCD" & _
          ",tb1.H0053 as tb1_H0053" & _
          ",tb1.H0092 as tb1_H0092" & _
          ",tb1.H0184 as tb1_H0184" & _
          ",tb1.H0164 as tb1_H0164" & _
          ",tb1.H0192 as tb1_H0192" & _
          ",tb1.H0134 as tb1_H0134" & _
          ",tb1.H0174 as tb1_H0174" & _
          ",tb1.H0202 as tb1_H0202" & _
          ",tb1.H0212 as tb1_H0212" & _
          ",tb1.H0102 as tb1_H0102" & _
          ",tb1.H0144 as tb1_H0144" & _
          ",tb1.H0244 as tb1_H0244" & _
          ",tb1.H0264 as tb1_H0264" & _
          ",tb1.H0254 as tb1_H0254" & _
          ",tb1.H0234 as tb1_H0234" & _
          ",tb1.H0222 as tb1_H0222" & _
          ",tb1.H0274 as tb1_H0274" & _
          ",tb1.H0284 as tb1_H0284" & _
          ",tb1.H0291 as tb1_H0291" & _
          ",tb1.H0301 as tb1_H0301" & _
          ",tb1.H0311 as tb1_H0311" & _
          ",tb1.H0321 as tb1_H0321" & _
          ",tb1.H0292 as tb1_H0292" & _
          ",tb1.H0293 as tb1_H0293" & _
          ",tb1.H0313 as tb1_H0313" & _
          ",tb1.H0314 as tb1_H0314" & _
          ",tb1.H0331 as tb1_H0331" & _
          ",tb1.H0341 as tb1_H0341" & _
          ",tb1.H0351 as tb1_H0351" & _
          ",tb1.H0332 as tb1_H0332" & _
          ",tb1.H0342 as tb1_H0342" & _
          ",tb1.H0352 as tb1_H0352" & _
          ",tb1.H0333 as tb1_H0333" & _
          ",tb1.H0343 as tb1_H0343" & _
          ",tb1.H0353 as tb1_H0353" & _
          ",tb1.H0334 as tb1_H0334" & _
          ",tb1.H0344 as tb1_H0344" & _
          ",tb1.H0354 as tb1_H0354" & _
          ",tb1.H0372 as tb1_H0372" & _
          ",tb1.H0382 as tb1_H0382" & _
          ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02" & _
          ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01" & _
          ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki" & _
          ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1" & _
          ", hm1.TNM as hm1_TNM" & _
          ", hm1.HNM as hm1_HNM" & _
          ", tm1.TNM as tm1_TNM" & _
          ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" & _
          ", jm1.印刷F as jm1_印刷F" & _
          ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付" & _
          ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        '元号ﾌｨｰﾙﾄﾞ取得用
        sql += ", gm1.GENGO as gm1_GENGO" & _
               ", gm1.SDATE as gm1_SDATE"

        ' gm1, gm2 and gm3 are three separate joins on the same era table, for the fiscal year,
        ' the processing month and the derived month dt.
        sql += ", gm2.GENGO as gm2_GENGO" & _
               ", gm2.SDATE as gm2_SDATE"

        sql += ", gm3.GENGO as gm3_GENGO" & _
               ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so insurers 1–299, 0 and 999 go back three months and all
        ' others go back two; for example, a month of 2020-06 with insurer 150 gives 2020-03-01,
        ' and insurer 300 gives 2020-04-01.
        Dim dt As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        '年月の設定
        sql += ",'" & dt & "' as stuki"

        ' All joins are left joins, so a HENY071 row with no master, status or era match still
        ' prints, with nulls in those columns.
        sql += " from HENY071 as tb1" & _
             " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD" & _
             " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD" & _
             " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' For that year, the lookup date becomes 20190601 instead of 20190101.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            '令和1年の和暦の場合のみ令和2年の元号を取得
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            '和暦
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        '現在の元号を取得
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        '算出した年月の元号を取得
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" & dt.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & dt.ToString("yyyyMMdd") & "'"

        ' With gikbn1 = 0, only the selected insurer's row qualifies; with gikbn1 = 1, every
        ' insurer whose master SEL is 1 qualifies; any other gikbn1 value matches no rows. The
        ' final range check always limits HCD to 1–299.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
        " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
        " and " & _
        " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
        " and  " & _
        " " & gikbn1.ToString & " = 0)" & _
        " or (" & _
        " (select SEL from 保険者マスタ where " & _
        " TCD = tb1.TCD " & _
        " and " & _
        " HCD = tb1.HCD) " & _
        " = 1 " & _
        " and  " & _
        " " & gikbn1.ToString & "= 1)) " & _
        " and  tb1.HCD between 001 and 299"

        ' Sorting by insurer code gives the report pages a stable order.
        sql += " ORDER BY " &
                "tb1.hcd "

        sql += ";"

        Sql_Select_Set = sql
    End Function

    ''' <summary>
    ''' JavaScriptStringEncode escapes quotes and control characters in both messages, and the
    ''' literal \n puts them on separate lines of the alert.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim script As String = "<script language=javascript>"
        script += "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        script += "</script>"
        Response.Write(script)
    End Sub

End Class
