' Turns the session's search parameters into a PDF report. Page_Load copies the session parameter
' struct into page fields, then calls Sql_Select_Set, which reads those fields to build one SELECT
' with every value written inline. Page_Load runs that SELECT over ODBC, binds the first result
' table to the local RDLC report and writes the rendered PDF bytes as the response. Sql_Select_Set
' must run only after the fields are filled. Errors other than the thread abort from Response.End
' reach the browser through JMsgBox as an alert.
Imports System.Threading
Imports Microsoft.Reporting.WebForms

Public Class H04印

    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields are refilled from the session on every request and are read by Sql_Select_Set
    ''' when the query is built.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As DateTime
    Dim gﾈﾝﾄﾞ As DateTime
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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then
            ' The one-argument Redirect ends the response, so a missing session never reaches the
            ' field copies below.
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
        ' Fixed-width key from year, year-month, prefecture code, insurer code and div: for
        ' example 2019, 2019/06, 5, 12 and 3 give "20192019060501203".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '-----クエリーのセットはここで行う。

        Dim 印刷場所 As String = ""

        'aspx.vbのフォルダーを余分に作っている為、フォルダ移動を行う
        印刷場所 = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        'Declare Instances
        Dim odbc As New OdbcDbIf
        Dim cnt As Integer = 0
        ' This first instance is replaced by the query result, but it gives Finally something to
        ' dispose if the query throws before the assignment.
        Dim dset As New DataSet("DataSet1")
        Dim dsReport As New ReportDataSource
        Dim sSelect As String


        Dim Output() As Byte = Nothing 'PDF作成用

        sSelect = Sql_Select_Set()

        Try
            'データベースに接続
            Call odbc.Connect("kokuho")

            'データテーブル作成
            dset = odbc.ExecuteSql3(sSelect, -1)

            'レポートをクリアする
            ReportViewer1.Reset()
            'レポートのパスを設定する2
            ReportViewer1.LocalReport.ReportPath = 印刷場所 & "H04印.rdlc"

            'データソース1というデータセット名でダミーDataSet1というデータソースをセット
            dsReport.Name = "DataSet1"

            ' Only the first table is bound, under the name DataSet1, which the dataset in the
            ' RDLC file must match for its fields to bind.
            dsReport.Value = dset.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(dsReport)

            'ReportViewer1の内容を出力するByte配列を作成
            Output = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            'open時に確認ダイヤログを出す
            Response.ContentType = "Application/pdf"

            Response.BinaryWrite(Output)
            ' Response.End ends the request by raising ThreadAbortException, so the disconnect and
            ' dispose after it are reached only through Finally.
            Response.End()


            'DBから切断       
            Call odbc.Disconnect()
            Call dset.Dispose()
            dsReport = Nothing

        Catch thread_ex As ThreadAbortException 'Response.Endで発生するエラーを無視する

        Catch ex As Exception
            ' Exit Sub still passes through Finally, so the connection is closed on error as well.
            Call JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            Call odbc.Disconnect()
            Call dset.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the whole SELECT as one string, with dates, codes and labels written in as literals
    ''' rather than parameters.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sSQL As String = ""


        sSQL = "select "
        sSQL = sSQL & " tb1.H0011 as tb1_H0011"
        sSQL = sSQL & ",tb1.NENDO as tb1_NENDO"
        sSQL = sSQL & ",tb1.TCD as tb1_TCD"
        sSQL = sSQL & ",tb1.HCD as tb1_HCD"
        sSQL = sSQL & ",tb1.H0012 as tb1_H0012"
        sSQL = sSQL & ",tb1.H0021 as tb1_H0021"
        sSQL = sSQL & ",tb1.H0022 as tb1_H0022"
        sSQL = sSQL & ",tb1.H0031 as tb1_H0031"
        sSQL = sSQL & ",tb1.H0032 as tb1_H0032"
        sSQL = sSQL & ",tb1.H0041 as tb1_H0041"
        sSQL = sSQL & ",tb1.H0042 as tb1_H0042"
        sSQL = sSQL & ",tb1.H0051 as tb1_H0051"
        sSQL = sSQL & ",tb1.H0052 as tb1_H0052"
        sSQL = sSQL & ",tb1.H0061 as tb1_H0061"
        sSQL = sSQL & ",tb1.H0062 as tb1_H0062"
        sSQL = sSQL & ",tb1.H0071 as tb1_H0071"
        sSQL = sSQL & ",tb1.H0072 as tb1_H0072"
        sSQL = sSQL & ",tb1.H0081 as tb1_H0081"
        sSQL = sSQL & ",tb1.H0082 as tb1_H0082"
        sSQL = sSQL & ",tb1.H0091 as tb1_H0091"
        sSQL = sSQL & ",tb1.H0092 as tb1_H0092"
        sSQL = sSQL & ",tb1.H0101 as tb1_H0101"
        sSQL = sSQL & ",tb1.H0102 as tb1_H0102"
        sSQL = sSQL & ",tb1.H0111 as tb1_H0111"
        sSQL = sSQL & ",tb1.H0112 as tb1_H0112"
        sSQL = sSQL & ",tb1.H0121 as tb1_H0121"
        sSQL = sSQL & ",tb1.H0122 as tb1_H0122"
        sSQL = sSQL & ",tb1.H0131 as tb1_H0131"
        sSQL = sSQL & ",tb1.H0132 as tb1_H0132"
        sSQL = sSQL & ",tb1.H0141 as tb1_H0141"
        sSQL = sSQL & ",tb1.H0142 as tb1_H0142"
        sSQL = sSQL & ",tb1.H0151 as tb1_H0151"
        sSQL = sSQL & ",tb1.H0152 as tb1_H0152"

        sSQL = sSQL & ",tb1.H0013 as tb1_H0013"
        sSQL = sSQL & ",tb1.H0023 as tb1_H0023"
        sSQL = sSQL & ",tb1.H0033 as tb1_H0033"
        sSQL = sSQL & ",tb1.H0043 as tb1_H0043"
        sSQL = sSQL & ",tb1.H0053 as tb1_H0053"
        sSQL = sSQL & ",tb1.H0063 as tb1_H0063"
        sSQL = sSQL & ",tb1.H0073 as tb1_H0073"
        sSQL = sSQL & ",tb1.H0083 as tb1_H0083"
        sSQL = sSQL & ",tb1.H0093 as tb1_H0093"
        sSQL = sSQL & ",tb1.H0103 as tb1_H0103"
        sSQL = sSQL & ",tb1.H0113 as tb1_H0113"
        sSQL = sSQL & ",tb1.H0123 as tb1_H0123"
        sSQL = sSQL & ",tb1.H0133 as tb1_H0133"
        sSQL = sSQL & ",tb1.H0143 as tb1_H0143"
        sSQL = sSQL & ",tb1.H0153 as tb1_H0153"


        ' cm.GetWareki results for the year two before gﾈﾝﾄﾞ, one before, gﾈﾝﾄﾞ itself and one
        ' after, with spaces removed, become constant columns on every row.
        sSQL = sSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sSQL = sSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sSQL = sSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sSQL = sSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sSQL = sSQL & ", hm1.TNM as hm1_TNM"
        sSQL = sSQL & ", hm1.HNM as hm1_HNM"
        sSQL = sSQL & ", tm1.TNM as tm1_TNM"
        ' Shows the old insurer code when it is positive, otherwise the current one, as three
        ' digits: oldhcd 0 and hcd 45 give "045".
        sSQL = sSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        sSQL = sSQL & ", jm1.印刷F as jm1_印刷F"
        sSQL = sSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sSQL = sSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        sSQL = sSQL & ", gm1.GENGO as gm1_GENGO"
        sSQL = sSQL & ", gm1.SDATE as gm1_SDATE"
        sSQL = sSQL & ", gm2.GENGO as gm2_GENGO"
        sSQL = sSQL & ", gm2.SDATE as gm2_SDATE"
        sSQL = sSQL & ", gm3.GENGO as gm3_GENGO"
        sSQL = sSQL & ", gm3.SDATE as gm3_SDATE"

        Dim stuki As DateTime
        ' VB's And binds tighter than Or, so codes 1 to 299, 0 and 999 step back three months and
        ' all others two. With gﾈﾝｹﾞﾂ 2020/06/01, code 100 gives 2020/03/01 and code 350 gives
        ' 2020/04/01.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is inserted in the default culture-dependent DateTime text form, not yyyyMMdd.
        sSQL = sSQL & ",'" & stuki & "' as stuki"


        sSQL = sSQL & " from HENY051 as tb1"

        sSQL = sSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSQL = sSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' Only status rows with DIV 'H' are joined, so a missing status row leaves the jm1 columns
        ' null.
        sSQL = sSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"


        ' When gﾈﾝﾄﾞ is exactly 2019/01/01, the gm1 lookup uses the date five months later,
        ' 2019/06/01. Every other year looks up gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' Each GENGO join picks the row whose SDATE to EDATE range covers the date, compared
            ' as yyyyMMdd strings. No match gives nulls, and several matches repeat report rows.
            sSQL = sSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sSQL = sSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        sSQL = sSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sSQL = sSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"


        ' NENDO is compared against gﾈﾝﾄﾞ in its default string form.
        sSQL = sSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sSQL = sSQL & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "

        ' With gikbn1 = 0, only the page's insurer code is kept. With gikbn1 = 1, every insurer
        ' whose 保険者マスタ SEL is 1 is kept. Any other value matches no row.
        sSQL = sSQL & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        sSQL = sSQL & " and   " & gikbn1.ToString & " = 0)"
        sSQL = sSQL & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & " and  HCD = tb1.HCD" & ")  = 1 "
        sSQL = sSQL & " and   " & gikbn1.ToString & "= 1))"

        ' This range applies after the insurer filter, so an insurer code outside 300 to 887
        ' returns no rows.
        sSQL = sSQL & " and  tb1.HCD between 300 and 887"
        sSQL = sSQL & " ORDER BY tb1.hcd "
        sSQL = sSQL & ";"

        Return sSQL

    End Function

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        Dim msg As String
        ' Both parts are escaped for a JavaScript string. The literal \n inside the alert text
        ' puts the method name and the message on separate lines.
        msg = "<script language=javascript>" & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');" & "</script>"
        Response.Write(msg)

    End Sub





End Class
