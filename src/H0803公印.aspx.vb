' Builds a PDF report for one prefecture from a single summary row set and streams it straight to
' the browser. Page_Load copies the session's parameter struct into page fields and calls
' Sql_Select_Set, which reads those fields, so the fields must be filled first. It then runs the
' query over the "kokuho" ODBC connection, binds the first result table to the local RDLC report,
' renders it as PDF and ends the response. Errors other than the thread abort raised by ending the
' response reach the user as a JavaScript alert from JMsgBox.
Imports System.Data.Odbc
Imports System.Data.OleDb

Imports Microsoft.Reporting.WebForms
Imports System.Security.Cryptography
Imports System.Web.UI
Imports System.Web


Partial Public Class H0803公印
    Inherits System.Web.UI.Page

    Dim guserid As String




    '---- 特定保健指導積み上げ表
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Year-month date: it picks the gm2 era row and is the base from which stuki is derived in
    ''' Sql_Select_Set.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Year date: it drives the four Wareki labels, the gm1 era join and the NENDO filter of the
    ''' query.
    ''' </summary>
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

    '----------------
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Replaced by the session's struct in Page_Load; the New value only matters if the session
    ''' value is missing.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing Param means the session expired; Redirect with its default end-response
        ' behaviour stops the request here, so the field copies below never run with an empty
        ' struct.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")   '---- Session Timeoutにより、ログイン画面へ移動 ----
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        guserid = pm.guserid

        '----------------------------------   特定保健指導積み上げ表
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
        ' Key is the year of gﾈﾝﾄﾞ, then year-month of gﾈﾝｹﾞﾂ, prefecture 2 digits, insurer 3
        ' digits, gdiv 2 digits; e.g. 2020/04/01, 2021/03/01, 5, 12, 1 gives "20202021030501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical folder of the application root, so the .rdlc file is found beside the site's
        ' pages.
        Dim strPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim objDbif As New OdbcDbIf
        Dim ds1 As New DataSet("DataSet1")
        Dim rds As New ReportDataSource

        Dim strSelect As String
        strSelect = Sql_Select_Set()
        Try
            objDbif.Connect("kokuho")
            ds1 = objDbif.ExecuteSql3(strSelect, -1)
            ' Clears any earlier report definition and data sources before the path and data are
            ' set again.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = strPath + "H0803公印.rdlc"
            ' This name must match the dataset name the RDLC expects, or rendering fails with a
            ' missing data source.
            rds.Name = "DataSet1"
            rds.Value = ds1.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            ' Renders the whole report in memory as one PDF byte array using default device
            ' settings.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, which the empty Catch below swallows; the
            ' two cleanup lines after it are therefore not reached on success.
            Response.End()

            ds1.Dispose()
            rds = Nothing

        Catch ex As System.Threading.ThreadAbortException

        Catch ex As Exception
            ' Any other failure (connection, SQL, rendering) is reported as a browser alert
            ' instead of a PDF.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs even after the abort from Response.End, so the connection is released on every
            ' path.
            objDbif.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns a single SELECT statement whose filter and label values are pasted into the text
    ''' from the page fields rather than passed as parameters.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSQL As String = ""

        'Select(レポート用)
        strSQL = "select "
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0022 as tb1_H0022"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0024 as tb1_H0024"
        strSQL += ",tb1.H0025 as tb1_H0025"
        strSQL += ",tb1.H0026 as tb1_H0026"
        strSQL += ",tb1.H0027 as tb1_H0027"
        strSQL += ",tb1.H0028 as tb1_H0028"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0034 as tb1_H0034"
        strSQL += ",tb1.H0035 as tb1_H0035"
        strSQL += ",tb1.H0036 as tb1_H0036"
        strSQL += ",tb1.H0037 as tb1_H0037"
        strSQL += ",tb1.H0038 as tb1_H0038"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0043 as tb1_H0043"
        strSQL += ",tb1.H0044 as tb1_H0044"
        strSQL += ",tb1.H0045 as tb1_H0045"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0048 as tb1_H0048"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0054 as tb1_H0054"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0056 as tb1_H0056"
        strSQL += ",tb1.H0057 as tb1_H0057"
        strSQL += ",tb1.H0058 as tb1_H0058"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0073 as tb1_H0073"
        strSQL += ",tb1.H0074 as tb1_H0074"
        strSQL += ",tb1.H0075 as tb1_H0075"
        strSQL += ",tb1.H0077 as tb1_H0077"
        strSQL += ",tb1.H0078 as tb1_H0078"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0083 as tb1_H0083"
        strSQL += ",tb1.H0084 as tb1_H0084"
        strSQL += ",tb1.H0085 as tb1_H0085"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0088 as tb1_H0088"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0093 as tb1_H0093"
        strSQL += ",tb1.H0094 as tb1_H0094"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.H0097 as tb1_H0097"
        strSQL += ",tb1.H0098 as tb1_H0098"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0103 as tb1_H0103"
        strSQL += ",tb1.H0104 as tb1_H0104"
        strSQL += ",tb1.H0105 as tb1_H0105"
        strSQL += ",tb1.H0107 as tb1_H0107"
        strSQL += ",tb1.H0108 as tb1_H0108"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += ",tb1.H0113 as tb1_H0113"
        strSQL += ",tb1.H0114 as tb1_H0114"
        strSQL += ",tb1.H0115 as tb1_H0115"
        strSQL += ",tb1.H0117 as tb1_H0117"
        strSQL += ",tb1.H0118 as tb1_H0118"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0133 as tb1_H0133"
        strSQL += ",tb1.H0134 as tb1_H0134"
        strSQL += ",tb1.H0135 as tb1_H0135"
        strSQL += ",tb1.H0136 as tb1_H0136"
        strSQL += ",tb1.H0137 as tb1_H0137"
        strSQL += ",tb1.H0138 as tb1_H0138"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0143 as tb1_H0143"
        strSQL += ",tb1.H0144 as tb1_H0144"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0146 as tb1_H0146"
        strSQL += ",tb1.H0147 as tb1_H0147"
        strSQL += ",tb1.H0148 as tb1_H0148"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0162 as tb1_H0162"
        strSQL += ",tb1.H0163 as tb1_H0163"
        strSQL += ",tb1.H0164 as tb1_H0164"
        strSQL += ",tb1.H0165 as tb1_H0165"
        strSQL += ",tb1.H0166 as tb1_H0166"
        strSQL += ",tb1.H0167 as tb1_H0167"
        strSQL += ",tb1.H0168 as tb1_H0168"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0173 as tb1_H0173"
        strSQL += ",tb1.H0174 as tb1_H0174"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0176 as tb1_H0176"
        strSQL += ",tb1.H0177 as tb1_H0177"
        strSQL += ",tb1.H0178 as tb1_H0178"
        strSQL += ",tb1.H0181 as tb1_H0181"
        strSQL += ",tb1.H0182 as tb1_H0182"
        strSQL += ",tb1.H0191 as tb1_H0191"
        strSQL += ",tb1.H0192 as tb1_H0192"
        strSQL += ",tb1.H0193 as tb1_H0193"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0063 as tb1_H0063"
        strSQL += ",tb1.H0123 as tb1_H0123"

        ' Four era-year labels for two years before through one year after gﾈﾝﾄﾞ, taken from
        ' cm.GetWareki with spaces stripped and sent back as constant columns.
        strSQL += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        strSQL += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        strSQL += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        strSQL += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"
        strSQL += ", hm1.TNM as hm1_TNM"      ' 名称
        strSQL += ", hm1.HNM as hm1_HNM"      ' 名称
        strSQL += ", tm1.TNM as tm1_TNM"
        ' Prefers oldhcd when it is positive, formatted to three digits: oldhcd 7 gives "007"; 0
        ' or NULL falls back to hcd.
        strSQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL += ", gm1.GENGO as gm1_GENGO"
        strSQL += ", gm1.SDATE as gm1_SDATE"
        strSQL += ", gm2.GENGO as gm2_GENGO"
        strSQL += ", gm2.SDATE as gm2_SDATE"
        strSQL += ", gm3.GENGO as gm3_GENGO"
        strSQL += ", gm3.SDATE as gm3_SDATE"
        '---- その他
        Dim stuki As DateTime = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is three months before gﾈﾝｹﾞﾂ when the insurer number is 0, 999 or 1 to 299,
        ' otherwise two months before; with 2021/03/01 and 999 it is 2020/12/01, with 300 it is
        ' 2021/01/01. VB's implicit conversion turns it into text here.
        strSQL += ",'" + stuki + "' as stuki"

        strSQL += " from HENY0913公 as tb1"
        ' Left joins keep the summary row even when no matching insurer, prefecture or era row
        ' exists; those columns then come back NULL.
        strSQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        '-- 令和対策
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' When gﾈﾝﾄﾞ is exactly 2019/01/01 the era is looked up for five months later,
            ' 20190601, instead of that date itself.
            strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "'"
        Else
            strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        End If
        ' Era ranges are compared as yyyyMMdd text, whose string order matches date order, so one
        ' row whose SDATE to EDATE range covers the date is expected.
        strSQL += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        ' Uses the same stuki date that was emitted as a column, so the stuki column and gm3
        ' always describe the same month.
        strSQL += " left join GENGO as gm3 on gm3.SDATE <= '" + stuki.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + stuki.ToString("yyyyMMdd") + "'"
        '---------------
        strSQL += "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "'  and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString + " and  tb1.HCD = 999"
        ' Every returned row has hcd 999, so this ordering does not separate them.
        strSQL += " ORDER BY tb1.hcd "
        strSQL += ";"

        Return (strSQL)

    End Function

    '-----------------------------------------------------------------------
    '   メッセージＢＯＸ
    '-----------------------------------------------------------------------
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Builds an inline script; both parts pass through JavaScriptStringEncode so quotes or
        ' line breaks in an exception message cannot end the alert literal early.
        Dim strScript As String

        strScript = "<script language=javascript>"
        ' The "\n" between the encoded parts puts the method name and the message on separate
        ' lines of the alert.
        strScript += "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        strScript += "<" & "/script>"

        ' Written directly into the response stream, ahead of any markup the page renders
        ' afterwards.
        Response.Write(strScript)
    End Sub

End Class
