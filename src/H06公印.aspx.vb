' Produces a PDF for a prefecture and fiscal year straight into the HTTP response. Page_Load
' copies the session parameters into the page fields, and Sql_Select_Set reads those fields to
' build the query, so the fields must be set before the query is built. The query runs over ODBC,
' and its first result table feeds the local report H06公印.rdlc, which is rendered as PDF. Any
' failure is shown to the user as a browser alert written by JMsgBox.
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms


Partial Public Class H06公印
	Inherits System.Web.UI.Page

	''' <summary>
	''' These fields are filled from the session Param on every load, and the date and number fields
	''' are read later by Sql_Select_Set.
	''' </summary>
	Dim guserid As String				'ユーザーID
	Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer		   '実施都道府県
	Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer			'実施保険者
	Dim gﾈﾝｹﾞﾂ As Date					  '年月
	Dim gﾈﾝﾄﾞ As Date                     '年度
	Dim gdiv As Integer
	Dim gmenu As String
	Dim gikbn1 As Integer '1:集計中;2:（国保連へ）送信待ち;3:自己点検中 4:請求中
	Dim gikbn2 As Integer '1:集計中;2:（支払基金へ）送信待ち;3:自己点検中 4:請求中
	Dim gikbn3 As Integer '1:集計中;2:（支払基金へ）送信待ち;3:自己点検中 4:請求中
	Dim gskbn1 As String '請求
	Dim gskbn2 As String '収録
	Dim gskbn3 As String  '縦覧
	Dim gchkkey As String
	Dim gupdchk(8) As String

	Dim cm As New ClsCommon
	Dim pm As ClsCommon.Param_Struct

	Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
		' Response.Redirect with one argument ends the response, so pm is never read from a
		' missing session.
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
		' The key is fixed-width, so the parts cannot run together. For example, fiscal year
		' 2020-04-01, month 2021-03-01, prefecture 5, insurer 12 and div 1 give
		' "2020"+"202103"+"05"+"012"+"01" = "20202021030501201".
		gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

		' This is the physical application root with a trailing slash, so the report file name can
		' be appended directly.
		Dim rptPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

		Dim cn As New OdbcDbIf
		Dim ds As New DataSet("DataSet1")
		Dim rds As New ReportDataSource

		Dim Sql As String
		Sql = Sql_Select_Set()

		Try

			cn.Connect("kokuho")

			'実行
			ds = cn.ExecuteSql3(Sql, -1)

			'***************************************
			'H06公印              Start
			'***************************************
			'ReportViewer1のレポートはクリアする
			ReportViewer1.Reset()

			'ReportViewer1にレポートパスを指定
			ReportViewer1.LocalReport.ReportPath = rptPath & "H06公印.rdlc"

			'DataSet名とDataSetを指定する
			rds.Name = "DataSet1"
			' Only the first table is bound, and the name "DataSet1" must match the dataset name
			' the report definition expects.
			rds.Value = ds.Tables(0)

			'データソース追加
			ReportViewer1.LocalReport.DataSources.Add(rds)

			' Response.End throws ThreadAbortException, so the cleanup lines after it are not
			' reached after a successful render, and the Finally block does the disconnect.
			Dim bytes() As Byte = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
			Response.ContentType = "Application/pdf"
			Response.BinaryWrite(bytes)
			Response.End()

			cn.Disconnect()
			ds.Dispose()
			rds = Nothing

		Catch ex_thred As System.Threading.ThreadAbortException
			' The abort raised by Response.End is expected after the PDF is sent, so it ends the
			' method without an alert.
			Exit Sub
		Catch ex As Exception
			' Any other error becomes an alert naming this method, written into the response
			' instead of the PDF.
			JMsgBox("Page_Load", ex.Message)
			Exit Sub
		Finally
			' This runs on success, error and abort alike, so the connection is closed on every
			' path.
			cn.Disconnect()
		End Try

	End Sub

	'========================================================================================
	'EXEC PROC: SQL文作成
	'========================================================================================
	Private Function Sql_Select_Set() As String
		' The statement is built by appending to the function's return variable. Each table column
		' is aliased with a tb1_ prefix, so names from the joined tables cannot clash.
		Sql_Select_Set = ""

		Sql_Select_Set = "select "
		Sql_Select_Set += " tb1.H0021 as tb1_H0021"
		Sql_Select_Set += ",tb1.H0031 as tb1_H0031"
		Sql_Select_Set += ",tb1.H0032 as tb1_H0032"
		Sql_Select_Set += ",tb1.H0033 as tb1_H0033"
		Sql_Select_Set += ",tb1.H0041 as tb1_H0041"
		Sql_Select_Set += ",tb1.H0043 as tb1_H0043"
		Sql_Select_Set += ",tb1.H0061 as tb1_H0061"
		Sql_Select_Set += ",tb1.H0071 as tb1_H0071"
		Sql_Select_Set += ",tb1.H0073 as tb1_H0073"
		Sql_Select_Set += ",tb1.H0081_A as tb1_H0081_A"
		Sql_Select_Set += ",tb1.H0122 as tb1_H0122"
		Sql_Select_Set += ",tb1.H0074 as tb1_H0074"

		Sql_Select_Set += ",tb1.H0154 as tb1_H0154"

		Sql_Select_Set += ",tb1.H0011 as tb1_H0011"
		Sql_Select_Set += ",tb1.H0012 as tb1_H0012"
		Sql_Select_Set += ",tb1.H0013 as tb1_H0013"
		Sql_Select_Set += ",tb1.H0051 as tb1_H0051"
		Sql_Select_Set += ",tb1.H0052 as tb1_H0052"
		Sql_Select_Set += ",tb1.H0112 as tb1_H0112"

		Sql_Select_Set += ",tb1.NENDO as tb1_NENDO"
		Sql_Select_Set += ",tb1.TCD as tb1_TCD"
		Sql_Select_Set += ",tb1.HCD as tb1_HCD"

		Sql_Select_Set += ",tb1.H0053 as tb1_H0053"
		Sql_Select_Set += ",tb1.H0092 as tb1_H0092"

		Sql_Select_Set += ",tb1.H0184 as tb1_H0184"
		Sql_Select_Set += ",tb1.H0164 as tb1_H0164"

		Sql_Select_Set += ",tb1.H0192 as tb1_H0192"
		Sql_Select_Set += ",tb1.H0134 as tb1_H0134"
		Sql_Select_Set += ",tb1.H0174 as tb1_H0174"
		Sql_Select_Set += ",tb1.H0202 as tb1_H0202"
		Sql_Select_Set += ",tb1.H0212 as tb1_H0212"

		Sql_Select_Set += ",tb1.H0102 as tb1_H0102"
		Sql_Select_Set += ",tb1.H0144 as tb1_H0144"
		Sql_Select_Set += ",tb1.H0244 as tb1_H0244"
		Sql_Select_Set += ",tb1.H0264 as tb1_H0264"
		Sql_Select_Set += ",tb1.H0254 as tb1_H0254"
		Sql_Select_Set += ",tb1.H0234 as tb1_H0234"
		Sql_Select_Set += ",tb1.H0222 as tb1_H0222"
		Sql_Select_Set += ",tb1.H0274 as tb1_H0274"
		Sql_Select_Set += ",tb1.H0284 as tb1_H0284"
		Sql_Select_Set += ",tb1.H0291 as tb1_H0291"
		Sql_Select_Set += ",tb1.H0301 as tb1_H0301"
		Sql_Select_Set += ",tb1.H0311 as tb1_H0311"
		Sql_Select_Set += ",tb1.H0321 as tb1_H0321"

		Sql_Select_Set += ",tb1.H0292 as tb1_H0292"
		Sql_Select_Set += ",tb1.H0293 as tb1_H0293"
		Sql_Select_Set += ",tb1.H0313 as tb1_H0313"
		Sql_Select_Set += ",tb1.H0314 as tb1_H0314"

		Sql_Select_Set += ",tb1.H0331 as tb1_H0331"
		Sql_Select_Set += ",tb1.H0341 as tb1_H0341"
		Sql_Select_Set += ",tb1.H0351 as tb1_H0351"
		Sql_Select_Set += ",tb1.H0332 as tb1_H0332"
		Sql_Select_Set += ",tb1.H0342 as tb1_H0342"
		Sql_Select_Set += ",tb1.H0352 as tb1_H0352"
		Sql_Select_Set += ",tb1.H0333 as tb1_H0333"
		Sql_Select_Set += ",tb1.H0343 as tb1_H0343"
		Sql_Select_Set += ",tb1.H0353 as tb1_H0353"
		Sql_Select_Set += ",tb1.H0334 as tb1_H0334"
		Sql_Select_Set += ",tb1.H0344 as tb1_H0344"
		Sql_Select_Set += ",tb1.H0354 as tb1_H0354"

		Sql_Select_Set += ",tb1.H0372 as tb1_H0372"
		Sql_Select_Set += ",tb1.H0382 as tb1_H0382"

		' These four constant columns hold cm.GetWareki's text, with spaces removed, for the years
		' two and one before gﾈﾝﾄﾞ, gﾈﾝﾄﾞ itself, and the year after it.
		Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
		Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
		Sql_Select_Set += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
		Sql_Select_Set += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


		Sql_Select_Set += ", hm1.TNM as hm1_TNM"
		Sql_Select_Set += ", hm1.HNM as hm1_HNM"
		Sql_Select_Set += ", tm1.TNM as tm1_TNM"
		' The former insurer code is used when it is positive, otherwise the current one,
		' zero-padded to three digits, so 7 becomes "007".
		Sql_Select_Set += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

		Sql_Select_Set += ", gm1.GENGO as gm1_GENGO"
		Sql_Select_Set += ", gm1.SDATE as gm1_SDATE"
		Sql_Select_Set += ", gm2.GENGO as gm2_GENGO"
		Sql_Select_Set += ", gm2.SDATE as gm2_SDATE"
		Sql_Select_Set += ", gm3.GENGO as gm3_GENGO"
		Sql_Select_Set += ", gm3.SDATE as gm3_SDATE"

		Dim stuki As Date
		' And binds tighter than Or, so the test is (1 to 299) or 0 or 999. For month 2021-03-01,
		' insurer 999 gives 2020-12-01 and insurer 300 gives 2021-01-01.
		stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
		Sql_Select_Set += ",'" & stuki & "' as stuki"

		Sql_Select_Set += " from HENY071公 as tb1"

		Sql_Select_Set += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
		Sql_Select_Set += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"


		' For fiscal year 2019/01/01 the era lookup uses the date five months later, 20190601.
		' Every other year uses gﾈﾝﾄﾞ itself.
		If gﾈﾝﾄﾞ = "2019/01/01" Then
			Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
		Else
			Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
		End If

		' Each GENGO join picks the era whose SDATE..EDATE range covers the given date. The dates
		' are fixed-width yyyyMMdd strings, so string comparison follows date order. gm2 uses the
		' month and gm3 uses stuki.
		Sql_Select_Set += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
		Sql_Select_Set += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"


		' Rows are limited to the fiscal year, the session's prefecture and HCD 999, so the
		' session insurer number affects only stuki here, not which rows are selected.
		Sql_Select_Set += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999"

		Sql_Select_Set += " ORDER BY tb1.hcd "


		Sql_Select_Set += ";"

	End Function

	''' <summary>
	''' Both texts are JavaScript-string encoded, so quotes or line breaks in an exception message
	''' cannot break the alert literal. The \n puts them on separate lines in the alert.
	''' </summary>
	Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
		Dim WkStr As String

		WkStr = "<script language=javascript>"
		WkStr = WkStr & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
		WkStr = WkStr & "</script>"

		Response.Write(WkStr)
	End Sub

End Class
