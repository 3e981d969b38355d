' Builds a PDF report for one prefecture and either one insurer or a flagged set of insurers, and
' sends it straight to the browser. Page_Load reads the login parameters from session into the
' page fields. It then runs the query text from Sql_Select_Set over the "kokuho" ODBC connection
' and binds the first result table to a local RDLC report. The report is rendered as PDF and
' written to the response. Any failure other than the response-ending abort is shown through
' JMsgBox as a browser alert.
Imports System.Web.HttpContext
Imports Microsoft.Reporting.WebForms
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class H12印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Copies of the session parameter values, refreshed on every load; Sql_Select_Set reads them,
    ''' so Page_Load must fill them before it builds the query.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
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

    ''' <summary>
    ''' cm supplies the era-name strings put into the query; pm is replaced by the session object on
    ''' each load.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' ｾｯｼｮﾝ情報の取得（ﾛｸﾞｲﾝ画面からの情報）
        If Session("Param") Is Nothing Then
            ' Redirect with its default end-response behaviour stops the page here, so the field
            ' copies below never run without session data.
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

        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'アプリケーションのルートディレクトリのパスを求める
        Dim serverPath As String = Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim dg As New OdbcDbIf

        ''データセットにデータをセットする

        Dim DS As New System.Data.DataSet("DataSet1")
        Dim rptDs As New ReportDataSource

        Dim strSql As String = Sql_Select_Set()

        Try
            dg.Connect("kokuho")
            ' A max-rows argument of -1 is passed; only Tables(0) of the returned set feeds the
            ' report.
            DS = dg.ExecuteSql3(strSql, -1)
            ' ReportViewerのパスが指定できないため、ルートディレクトリにコピー必要。
            ReportViewer1.Reset()

            ' The .rdlc file must sit in the application root, since the path is built from the
            ' mapped root directory.
            ReportViewer1.LocalReport.ReportPath = serverPath & "H12印.rdlc"

            ' "DataSet1"はレポート内で使用されるデータセットに対応
            rptDs.Name = "DataSet1"
            ' The name must match the dataset name used inside the report definition, or rendering
            ' cannot find its data.
            rptDs.Value = DS.Tables(0)

            ReportViewer1.LocalReport.DataSources.Add(rptDs)

            ''PDF にエクスポート（変換）する
            Dim bytes As Byte() = _
                ReportViewer1.LocalReport.Render("PDF")


            ''Response オブジェクトに出力指定をする
            Response.ContentType = "Application/pdf"

            ''レポート出力
            Response.BinaryWrite(bytes)

            ''出力終了
            Response.End()

        Catch thread_ As System.Threading.ThreadAbortException
        Catch ex As Exception

            ' Response.End above raises ThreadAbortException, which the empty catch swallows so a
            ' normal finish is not reported as an error.
            JMsgBox("Page_Load", ex.Message)

        Finally
            ' Runs on success, on failure and on the abort, so the connection is always released.
            dg.Disconnect()
            DS.Dispose()
            rptDs = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SELECT statement with every literal value concatenated in from the page fields.
    ''' Each HENY13 column is aliased with a tb1_ prefix, which the report's field names rely on.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim strSQL As String = ""

        strSQL = "select "
        strSQL += " tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0065 as tb1_H0065"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0211 as tb1_H0211"
        strSQL += ",tb1.H0212 as tb1_H0212"
        strSQL += ",tb1.H0224 as tb1_H0224"
        strSQL += ",tb1.H0214 as tb1_H0214"
        strSQL += ",tb1.H0216 as tb1_H0216"
        strSQL += ",tb1.H0218 as tb1_H0218"
        strSQL += ",tb1.H0223 as tb1_H0223"
        strSQL += ",tb1.H0227 as tb1_H0227"
        strSQL += ",tb1.H0219 as tb1_H0219"
        strSQL += ",tb1.H0228 as tb1_H0228"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0086 as tb1_H0086"
        strSQL += ",tb1.H0246 as tb1_H0246"
        strSQL += ",tb1.H0241 as tb1_H0241"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0247 as tb1_H0247"
        strSQL += ",tb1.H0242 as tb1_H0242"
        strSQL += ",tb1.H0251 as tb1_H0251"
        strSQL += ",tb1.H0261 as tb1_H0261"
        strSQL += ",tb1.H0271 as tb1_H0271"
        strSQL += ",tb1.H0252 as tb1_H0252"
        strSQL += ",tb1.H0262 as tb1_H0262"
        strSQL += ",tb1.H0272 as tb1_H0272"
        strSQL += ",tb1.H0275 as tb1_H0275"

        '和暦年月の取得
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL += ", hm1.TNM as hm1_TNM"
        strSQL += ", hm1.HNM as hm1_HNM"
        strSQL += ", tm1.TNM as tm1_TNM"
        ' Shows the old insurer code when one is set: oldhcd 0 with hcd 45 gives '045', while
        ' oldhcd 12 gives '012'.
        strSQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL += ", jm1.印刷F as jm1_印刷F"
        strSQL += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL += ", gm1.GENGO as gm1_GENGO"
        strSQL += ", gm1.SDATE as gm1_SDATE"
        strSQL += ", gm2.GENGO as gm2_GENGO"
        strSQL += ", gm2.SDATE as gm2_SDATE"
        strSQL += ", gm3.GENGO as gm3_GENGO"
        strSQL += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so numbers 1 to 299, 0 and 999 step back three months and all
        ' others step back two. For example, month 4 becomes month 1 for number 150 and month 2
        ' for number 350.
        Dim wkstuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' The date goes in using its default string form, so the text follows the current culture.
        strSQL += ",'" & wkstuki & "' as stuki"


        strSQL += " from HENY13 as tb1"

        strSQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' for the same year, prefecture and insurer are joined;
        ' other rows leave the jm1 columns null.
        strSQL += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        '和暦年月の取得
        strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        ' Each GENGO join picks the era whose SDATE to EDATE range holds the given date, compared
        ' as yyyyMMdd text; gm1 is for the year date, gm2 for the month date, and gm3 for the
        ' stepped-back month.
        strSQL += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL += " left join GENGO as gm3 on gm3.SDATE <= '" & wkstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wkstuki.ToString("yyyyMMdd") & "'"

        ' With gikbn1 = 0 only the chosen insurer is listed; with gikbn1 = 1 every insurer whose
        ' master SEL is 1 is listed. In both cases HCD must fall between 300 and 887, so choosing
        ' 150 with gikbn1 = 0 returns no rows.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                   & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
                   & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
                   & " and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)" _
                   & "  = 1  and   " & gikbn1.ToString & "= 1))" _
                   & " and  tb1.HCD between 300 and 887"

        ' Rows come back in insurer-code order, which sets the order of the report pages.
        strSQL += " ORDER BY tb1.hcd "

        strSQL += ";"

        Return strSQL

    End Function


    ''' <summary>
    ''' Writes an inline script ahead of the page output. JavaScriptStringEncode escapes quotes and
    ''' backslashes in both parts so they stay inside the alert string, and the literal \n puts them
    ''' on separate lines.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        '-------------------------------------------------------------------------------
        'モーダル　メッセージ・ボックスを表示します　（Call のこと)
        '-------------------------------------------------------------------------------
        Dim pMsg As String

        pMsg = "<script language=javascript>"
        pMsg = pMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        pMsg = pMsg & "<" & "/script>"
        Response.Write(pMsg)
    End Sub


End Class
