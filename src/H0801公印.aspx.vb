' Produces a PDF report of one record set and sends it as the HTTP response instead of a rendered
' page. Page_Load first copies the session parameter structure into the page fields.
' Sql_Select_Set reads those fields, so it must run after them. The query runs over ODBC, its
' first table is bound to the local report under the name DataSet1, and the rendered bytes are
' written out before the response is ended. Failures surface as a browser alert through JMsgBox,
' and the connection is closed in a Finally block on every path through the Try.
Imports Microsoft.Reporting.WebForms
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports System.Data.SqlClient
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Web.UI.HtmlControls
Imports System.Drawing.Color
Imports System.Web.HttpContext

Public Class H0801公印
    Inherits System.Web.UI.Page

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
    ''' <summary>
    ''' New String(8) {} allocates nine slots, indexes 0 through 8.
    ''' </summary>
    Private gupdchk() As String = New String(8) {}    '更新チェック配列

    '共通クラス
    Dim cm As New ClsCommon

    ''' <summary>
    ''' Replaced by the session copy on every load, so this initial instance only matters if the
    ''' redirect below does not stop the request.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'セッションがタイムアウトの場合はログイン画面へ遷移する
        If Session("Param") Is Nothing Then
            ' Redirect with the default endResponse ends the response by raising
            ' ThreadAbortException, so nothing after this line runs for a timed-out session.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If

        ' All fields are copied before the SQL is built, because Sql_Select_Set reads gﾈﾝﾄﾞ,
        ' gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ from the fields rather than from pm.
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
        '排他用のキー
        gchkkey = (gﾈﾝﾄﾞ).ToString("yyyy") & (gﾈﾝｹﾞﾂ).ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")


        ' The .rdlc file is resolved against the application root, so it must sit there and not
        ' beside a subfolder page.
        Dim appPath As String = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim db_Odbc As OdbcDbIf = New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim ReportDataSource1 As New Microsoft.Reporting.WebForms.ReportDataSource()

        Dim sSQL As String

        sSQL = Sql_Select_Set()

        Try
            db_Odbc.Connect("kokuho")

            ds = db_Odbc.ExecuteSql3(sSQL, -1)

            ' Reset clears any earlier report definition and data sources, so the single Add below
            ' is the only source bound.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = appPath & "H0801公印.rdlc"

            ' This name has to match the dataset name declared inside the .rdlc, or the report
            ' finds no data.
            ReportDataSource1.Name = "DataSet1"
            ReportDataSource1.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
            ' The Nothing arguments leave PDF device settings at their defaults; the result is the
            ' complete file in memory.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException; the empty catch for that type keeps it
            ' from being shown as an error, and the Finally block still disconnects.
            Response.End()

            db_Odbc.Disconnect()
            ds.Dispose()
            ReportDataSource1 = Nothing

        Catch ex2 As Threading.ThreadAbortException

        Catch ex As Exception
            ' The method name and the exception text become the two lines of the alert.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            db_Odbc.Disconnect()
        End Try

    End Sub


    ''' <summary>
    ''' Builds one SELECT over HENY091公 for the session's year and prefecture. Every table column is
    ''' aliased with a tb1_ prefix, which the report fields bind to. It adds literal label columns
    ''' computed here and era rows looked up for three separate dates.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sSQL As String = ""

        sSQL = "select "
        sSQL = sSQL & " tb1.NENDO as tb1_NENDO"
        sSQL = sSQL & ",tb1.TCD as tb1_TCD"
        sSQL = sSQL & ",tb1.H0011 as tb1_H0011"
        sSQL = sSQL & ",tb1.H0012 as tb1_H0012"
        sSQL = sSQL & ",tb1.H0013 as tb1_H0013"
        sSQL = sSQL & ",tb1.H0019 as tb1_H0019"
        sSQL = sSQL & ",tb1.H0014 as tb1_H0014"
        sSQL = sSQL & ",tb1.H0015 as tb1_H0015"
        sSQL = sSQL & ",tb1.H0016 as tb1_H0016"
        sSQL = sSQL & ",tb1.H0017 as tb1_H0017"
        sSQL = sSQL & ",tb1.H0018 as tb1_H0018"

        sSQL = sSQL & ",tb1.H0021 as tb1_H0021"
        sSQL = sSQL & ",tb1.H0022 as tb1_H0022"
        sSQL = sSQL & ",tb1.H0023 as tb1_H0023"
        sSQL = sSQL & ",tb1.H0029 as tb1_H0029"
        sSQL = sSQL & ",tb1.H0024 as tb1_H0024"
        sSQL = sSQL & ",tb1.H0025 as tb1_H0025"
        sSQL = sSQL & ",tb1.H0026 as tb1_H0026"
        sSQL = sSQL & ",tb1.H0027 as tb1_H0027"
        sSQL = sSQL & ",tb1.H0028 as tb1_H0028"

        sSQL = sSQL & ",tb1.H0031 as tb1_H0031"
        sSQL = sSQL & ",tb1.H0032 as tb1_H0032"
        sSQL = sSQL & ",tb1.H0033 as tb1_H0033"
        sSQL = sSQL & ",tb1.H0039 as tb1_H0039"
        sSQL = sSQL & ",tb1.H0034 as tb1_H0034"
        sSQL = sSQL & ",tb1.H0035 as tb1_H0035"
        sSQL = sSQL & ",tb1.H0036 as tb1_H0036"
        sSQL = sSQL & ",tb1.H0037 as tb1_H0037"
        sSQL = sSQL & ",tb1.H0038 as tb1_H0038"

        sSQL = sSQL & ",tb1.H0041 as tb1_H0041"
        sSQL = sSQL & ",tb1.H0042 as tb1_H0042"
        sSQL = sSQL & ",tb1.H0043 as tb1_H0043"
        sSQL = sSQL & ",tb1.H0049 as tb1_H0049"
        sSQL = sSQL & ",tb1.H0044 as tb1_H0044"
        sSQL = sSQL & ",tb1.H0045 as tb1_H0045"
        sSQL = sSQL & ",tb1.H0046 as tb1_H0046"
        sSQL = sSQL & ",tb1.H0047 as tb1_H0047"
        sSQL = sSQL & ",tb1.H0048 as tb1_H0048"

        sSQL = sSQL & ",tb1.H0051 as tb1_H0051"
        sSQL = sSQL & ",tb1.H0052 as tb1_H0052"
        sSQL = sSQL & ",tb1.H0053 as tb1_H0053"
        sSQL = sSQL & ",tb1.H0059 as tb1_H0059"
        sSQL = sSQL & ",tb1.H0054 as tb1_H0054"
        sSQL = sSQL & ",tb1.H0055 as tb1_H0055"
        sSQL = sSQL & ",tb1.H0056 as tb1_H0056"
        sSQL = sSQL & ",tb1.H0057 as tb1_H0057"
        sSQL = sSQL & ",tb1.H0058 as tb1_H0058"

        sSQL = sSQL & ",tb1.H0061 as tb1_H0061"
        sSQL = sSQL & ",tb1.H0062 as tb1_H0062"
        sSQL = sSQL & ",tb1.H0071 as tb1_H0071"
        sSQL = sSQL & ",tb1.H0072 as tb1_H0072"
        sSQL = sSQL & ",tb1.H0073 as tb1_H0073"
        sSQL = sSQL & ",tb1.H0074 as tb1_H0074"
        sSQL = sSQL & ",tb1.H0075 as tb1_H0075"
        sSQL = sSQL & ",tb1.H0077 as tb1_H0077"
        sSQL = sSQL & ",tb1.H0078 as tb1_H0078"

        sSQL = sSQL & ",tb1.H0081 as tb1_H0081"
        sSQL = sSQL & ",tb1.H0082 as tb1_H0082"
        sSQL = sSQL & ",tb1.H0083 as tb1_H0083"
        sSQL = sSQL & ",tb1.H0084 as tb1_H0084"
        sSQL = sSQL & ",tb1.H0085 as tb1_H0085"
        sSQL = sSQL & ",tb1.H0087 as tb1_H0087"
        sSQL = sSQL & ",tb1.H0088 as tb1_H0088"

        sSQL = sSQL & ",tb1.H0091 as tb1_H0091"
        sSQL = sSQL & ",tb1.H0092 as tb1_H0092"
        sSQL = sSQL & ",tb1.H0093 as tb1_H0093"
        sSQL = sSQL & ",tb1.H0094 as tb1_H0094"
        sSQL = sSQL & ",tb1.H0095 as tb1_H0095"
        sSQL = sSQL & ",tb1.H0097 as tb1_H0097"
        sSQL = sSQL & ",tb1.H0098 as tb1_H0098"

        sSQL = sSQL & ",tb1.H0101 as tb1_H0101"
        sSQL = sSQL & ",tb1.H0102 as tb1_H0102"
        sSQL = sSQL & ",tb1.H0103 as tb1_H0103"
        sSQL = sSQL & ",tb1.H0104 as tb1_H0104"
        sSQL = sSQL & ",tb1.H0105 as tb1_H0105"
        sSQL = sSQL & ",tb1.H0107 as tb1_H0107"
        sSQL = sSQL & ",tb1.H0108 as tb1_H0108"

        sSQL = sSQL & ",tb1.H0111 as tb1_H0111"
        sSQL = sSQL & ",tb1.H0112 as tb1_H0112"
        sSQL = sSQL & ",tb1.H0113 as tb1_H0113"
        sSQL = sSQL & ",tb1.H0114 as tb1_H0114"
        sSQL = sSQL & ",tb1.H0115 as tb1_H0115"
        sSQL = sSQL & ",tb1.H0117 as tb1_H0117"
        sSQL = sSQL & ",tb1.H0118 as tb1_H0118"

        sSQL = sSQL & ",tb1.H0121 as tb1_H0121"
        sSQL = sSQL & ",tb1.H0122 as tb1_H0122"
        sSQL = sSQL & ",tb1.H0131 as tb1_H0131"
        sSQL = sSQL & ",tb1.H0132 as tb1_H0132"
        sSQL = sSQL & ",tb1.H0133 as tb1_H0133"
        sSQL = sSQL & ",tb1.H0139 as tb1_H0139"
        sSQL = sSQL & ",tb1.H0134 as tb1_H0134"
        sSQL = sSQL & ",tb1.H0135 as tb1_H0135"
        sSQL = sSQL & ",tb1.H0136 as tb1_H0136"
        sSQL = sSQL & ",tb1.H0137 as tb1_H0137"
        sSQL = sSQL & ",tb1.H0138 as tb1_H0138"

        sSQL = sSQL & ",tb1.H0141 as tb1_H0141"
        sSQL = sSQL & ",tb1.H0142 as tb1_H0142"
        sSQL = sSQL & ",tb1.H0143 as tb1_H0143"
        sSQL = sSQL & ",tb1.H0149 as tb1_H0149"
        sSQL = sSQL & ",tb1.H0144 as tb1_H0144"
        sSQL = sSQL & ",tb1.H0145 as tb1_H0145"
        sSQL = sSQL & ",tb1.H0146 as tb1_H0146"
        sSQL = sSQL & ",tb1.H0147 as tb1_H0147"
        sSQL = sSQL & ",tb1.H0148 as tb1_H0148"

        sSQL = sSQL & ",tb1.H0151 as tb1_H0151"
        sSQL = sSQL & ",tb1.H0152 as tb1_H0152"
        sSQL = sSQL & ",tb1.H0161 as tb1_H0161"
        sSQL = sSQL & ",tb1.H0162 as tb1_H0162"
        sSQL = sSQL & ",tb1.H0163 as tb1_H0163"
        sSQL = sSQL & ",tb1.H0164 as tb1_H0164"
        sSQL = sSQL & ",tb1.H0165 as tb1_H0165"
        sSQL = sSQL & ",tb1.H0166 as tb1_H0166"
        sSQL = sSQL & ",tb1.H0167 as tb1_H0167"
        sSQL = sSQL & ",tb1.H0168 as tb1_H0168"

        sSQL = sSQL & ",tb1.H0171 as tb1_H0171"
        sSQL = sSQL & ",tb1.H0172 as tb1_H0172"
        sSQL = sSQL & ",tb1.H0173 as tb1_H0173"
        sSQL = sSQL & ",tb1.H0174 as tb1_H0174"
        sSQL = sSQL & ",tb1.H0175 as tb1_H0175"
        sSQL = sSQL & ",tb1.H0176 as tb1_H0176"
        sSQL = sSQL & ",tb1.H0177 as tb1_H0177"
        sSQL = sSQL & ",tb1.H0178 as tb1_H0178"

        sSQL = sSQL & ",tb1.H0181 as tb1_H0181"
        sSQL = sSQL & ",tb1.H0182 as tb1_H0182"

        sSQL = sSQL & ",tb1.H0191 as tb1_H0191"
        sSQL = sSQL & ",tb1.H0192 as tb1_H0192"
        sSQL = sSQL & ",tb1.H0193 as tb1_H0193"
        sSQL = sSQL & ",tb1.H0001 as tb1_H0001"

        sSQL = sSQL & ",tb1.H0063 as tb1_H0063"
        sSQL = sSQL & ",tb1.H0123 as tb1_H0123"

        'Wareki
        sSQL = sSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' With the line above, this sets four literal columns from GetWareki: two years before,
        ' one year before, the year itself and one year after gﾈﾝﾄﾞ, with all spaces removed.
        sSQL = sSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sSQL = sSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sSQL = sSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        sSQL = sSQL & ", hm1.TNM as hm1_TNM"
        sSQL = sSQL & ", hm1.HNM as hm1_HNM"
        sSQL = sSQL & ", tm1.TNM as tm1_TNM"

        ' Shows the old insurer code when one is set, otherwise the current one, as three
        ' zero-padded digits: oldhcd 0 and hcd 7 give "007", and oldhcd 12 gives "012".
        sSQL = sSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' gm1 is the era row for the year, gm2 for gﾈﾝｹﾞﾂ, and gm3 for LastMonth, matching the
        ' three joins below.
        sSQL = sSQL & ", gm1.GENGO as gm1_GENGO"
        sSQL = sSQL & ", gm1.SDATE as gm1_SDATE"

        sSQL = sSQL & ", gm2.GENGO as gm2_GENGO"
        sSQL = sSQL & ", gm2.SDATE as gm2_SDATE"
        sSQL = sSQL & ", gm3.GENGO as gm3_GENGO"
        sSQL = sSQL & ", gm3.SDATE as gm3_SDATE"

        '提出月が４月
        Dim LastMonth As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' VB's And binds tighter than Or, so LastMonth is three months before gﾈﾝｹﾞﾂ for insurer
        ' numbers 1–299, 0 or 999, and two months before otherwise. For example, gﾈﾝｹﾞﾂ 2020/07/01
        ' gives 2020/04/01 for 999 and 2020/05/01 for 300. The date is concatenated in its
        ' culture-dependent default form, unlike the yyyyMMdd strings in the joins.
        sSQL = sSQL & ",'" & LastMonth & "' as stuki"

        sSQL = sSQL & " from HENY091公 as tb1"

        ' Left joins keep every tb1 row even without a master match; the master columns then come
        ' back null.
        sSQL = sSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSQL = sSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The string literal is converted to a Date for this comparison. Only a year of 2019/01/01
        ' moves the era lookup date five months to 2019/06/01 ("20190601").
        If gﾈﾝﾄﾞ = "2019/01/01" Then  '2019年は4月にした
            sSQL = sSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Dates are compared as yyyyMMdd strings, whose text order equals date order, so a
            ' date inside a row's SDATE–EDATE span selects that row.
            sSQL = sSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        sSQL = sSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sSQL = sSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & LastMonth.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & LastMonth.ToString("yyyyMMdd") & "'"

        ' gﾈﾝﾄﾞ is inserted in its default string form, so the match depends on the database
        ' accepting that date text.
        sSQL = sSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sSQL = sSQL & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Only the rows whose HCD is 999 are selected for the prefecture.
        sSQL = sSQL & " and  tb1.HCD = " & 999

        sSQL = sSQL & " ORDER BY tb1.hcd "
        sSQL = sSQL & ";"

        Return sSQL

    End Function

    ''' <summary>
    ''' The script is written straight into the response stream ahead of the page markup.
    ''' JavaScriptStringEncode escapes quotes and control characters so the text stays inside the
    ''' alert string, and the literal \n puts each argument on its own line.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        'スクリプトの作成 
        Dim jscript As String = "<script language=javascript>"
        jscript &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        jscript &= "</script>"

        'スクリプトの登録 
        Response.Write(jscript)
    End Sub

End Class
