' Renders a PDF report for the session's prefecture, insurer and year from a single SQL query and
' writes it straight into the HTTP response. Page_Load reads the session parameter set into the
' page fields. It then calls Sql_Select_Set, which turns those fields into the query text. The
' resulting rows feed the RDLC file as DataSet1. JMsgBox reports any failure back to the browser
' as an alert.
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms

Partial Public Class HK35B印
    Inherits System.Web.UI.Page

    Private guserid As String 'ログインユーザID
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer '都道府県保険者識別番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer   '保険者番号
    Private gﾈﾝｹﾞﾂ, gﾈﾝﾄﾞ As Date  '処理年月　　/  対象年度
    Private gdiv As Integer            '事務処理区分
    Private gmenu As String            '処理対象メニュー
    ''' <summary>
    ''' 0 limits the report to the insurer number from the session; 1 selects every insurer whose
    ''' master SEL flag is 1 (see the where clause in Sql_Select_Set).
    ''' </summary>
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
    ''' Holds a default instance only until Page_Load replaces it with the session copy.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '共通項目取得でセッションちぇっくもやる 2020/10/07
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response, so the copy below runs only
            ' when the session value exists.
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

        ' Example: year 2020, month 2021/03, prefecture 5, insurer 12 and division 1 give "2020" &
        ' "202103" & "05" & "012" & "01" = "20202021030501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        Dim rpno As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim db_帳票 As New OdbcDbIf
        Dim ds1 As New DataSet("DataSet1")
        Dim rds As New ReportDataSource
        Dim swhere As String

        swhere = Sql_Select_Set()

        Try
            db_帳票.Connect("kokuho")
            ds1 = db_帳票.ExecuteSql3(swhere, -1)

            ReportViewer1.Reset()
            ' The .rdlc file is looked up at the application root, found by mapping the
            ' application path to a physical folder.
            ReportViewer1.LocalReport.ReportPath = rpno & "HK35B印.rdlc"
            ' The name must match the dataset name referenced inside HK35B印.rdlc, or the report
            ' finds no data.
            rds.Name = "DataSet1"
            rds.Value = ds1.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim rb1 As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(rb1)
            ' Response.End raises ThreadAbortException, which the empty handler below absorbs so a
            ' successful render does not reach JMsgBox.
            Response.End()

        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs whether rendering succeeded or failed, so the ODBC connection is closed on both
            ' paths.
            db_帳票.Disconnect()
            ds1.Dispose()
            rds = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds the complete SELECT as literal text, with every session value inlined. The rows are
    ''' ordered by insurer code for the report.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sqlstr As String = ""
        Dim Wareki02 As String
        Dim Wareki01 As String
        Dim Wareki As String
        Dim Wareki1 As String

        Dim stuki As Date

        ''******************************************   ↓元号の取得
        Wareki02 = cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") '対象年度月の2年前年月
        Wareki01 = cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") '対象年度月の1年前年月
        Wareki = cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") '対象年度月
        Wareki1 = cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") '対象年度月の1年後年月
        ''******************************************   ↑元号の取得

        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        sqlstr = "select "
        sqlstr += " tb1.H0011 as tb1_H0011"
        sqlstr += ",tb1.H0012 as tb1_H0012"
        sqlstr += ",tb1.H0031 as tb1_H0031"
        sqlstr += ",tb1.H0032 as tb1_H0032"
        sqlstr += ",tb1.NENDO as tb1_NENDO"
        sqlstr += ",tb1.TCD as tb1_TCD"
        sqlstr += ",tb1.HCD as tb1_HCD"
        sqlstr += ",tb1.H0051 as tb1_H0051"
        sqlstr += ",tb1.H0052 as tb1_H0052"
        sqlstr += ",tb1.H0061 as tb1_H0061"
        sqlstr += ",tb1.H0062 as tb1_H0062"
        sqlstr += ",tb1.H0071 as tb1_H0071"
        sqlstr += ",tb1.H0072 as tb1_H0072"
        sqlstr += ",tb1.H0091 as tb1_H0091"
        sqlstr += ",tb1.H0092 as tb1_H0092"
        sqlstr += ",tb1.H0101 as tb1_H0101"
        sqlstr += ",tb1.H0102 as tb1_H0102"
        sqlstr += ",tb1.H0111 as tb1_H0111"
        sqlstr += ",tb1.H0112 as tb1_H0112"

        sqlstr += ",(select DIV from 保険者マスタ where " _
                & " TCD=tb1.TCD " _
                & " and  HCD=tb1.HCD) as DIV"

        sqlstr += ",'" + Wareki02 + "' as Wareki02"
        sqlstr += ",'" + Wareki01 + "' as Wareki01"
        sqlstr += ",'" + Wareki + "' as Wareki"
        sqlstr += ",'" + Wareki1 + "' as Wareki1"

        sqlstr += ", hm1.TNM as hm1_TNM"
        sqlstr += ", hm1.HNM as hm1_HNM"
        sqlstr += ", tm1.TNM as tm1_TNM"
        '廃止保険者を追加 2015/08/02
        sqlstr += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sqlstr += ", jm1.印刷F as jm1_印刷F"
        sqlstr += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sqlstr += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sqlstr += ", gm1.GENGO as gm1_GENGO"
        sqlstr += ", gm1.SDATE as gm1_SDATE"
        sqlstr += ", gm2.GENGO as gm2_GENGO"
        sqlstr += ", gm2.SDATE as gm2_SDATE"
        sqlstr += ", gm3.GENGO as gm3_GENGO"
        sqlstr += ", gm3.SDATE as gm3_SDATE"

        ''****  ↓2013/03/26 保険者マスタの状況を追加
        sqlstr += ",'" & CStr(stuki) & "' as stuki"
        ''****  ↑2013/03/26

        sqlstr += " from HENK032B as tb1"
        sqlstr += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sqlstr += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The status row is matched on year, prefecture and insurer, and only DIV 'H' rows
        ' qualify; without a match the jm1 columns are null.
        sqlstr += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO"
        sqlstr += " and jm1.TCD=tb1.TCD"
        sqlstr += " and jm1.HCD=tb1.HCD"
        sqlstr += " and jm1.DIV='H'"

        ' Each GENGO join picks the era whose SDATE–EDATE range contains the date, compared as
        ' yyyyMMdd text. gm1 uses the target year, gm2 the processing month and gm3 stuki.
        sqlstr += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        sqlstr += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        sqlstr += " left join GENGO as gm3 on gm3.SDATE <= '" + stuki.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + stuki.ToString("yyyyMMdd") + "'"

        '2019 / 05 / 13
        sqlstr += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0)" _
                & " or ( (select SEL from 保険者マスタ where " _
                & " TCD = tb1.TCD " _
                & " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))" _
                & "  and  tb1.HCD between 300 and 887"

        sqlstr += " ORDER BY tb1.hcd "
        sqlstr += ";"

        Sql_Select_Set = sqlstr

    End Function

    '***************************************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim script As String

        script = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and control characters so the messages stay inside
        ' the alert literal. The literal \n text becomes a line break in JavaScript.
        script += "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        script += "</script>"
        Response.Write(script)

    End Sub

End Class
