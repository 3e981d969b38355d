' Builds a PDF report from the session's search parameters. Page_Load copies the parameters into
' the page fields, and Sql_Select_Set builds its SQL from those fields, so it must run after them.
' The query result goes through an ODBC connection into the HK34B印.rdlc local report, whose PDF
' bytes are written to the response. Failures other than the thread abort raised by Response.End
' reach the browser as a JavaScript alert written by JMsgBox.
Imports Microsoft.Reporting.WebForms

Public Class HK34B印
    Inherits System.Web.UI.Page


    Private guserid As String  'ユーザーID
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    Private gmenu As String  'メニュー
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String     '2015/11/17
    Private gskbn2 As String     '2015/11/17
    Private gskbn3 As String     '2015/11/17
    Private gchkkey As String
    Private gupdchk(8) As String
    Private cm As New ClsCommon
    Private pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response, so the code below runs only
            ' when a parameter structure is in the session.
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
        ' Example: fiscal year 2015, month 2015-11, prefecture 13, insurer 5 and division 1 give
        ' "2015" + "201511" + "13" + "005" + "01" = "20152015111300501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Physical path of the application root with a trailing separator; the report file is
        ' looked up directly under it.
        Dim rep As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim cn As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim datasource As New ReportDataSource
        Dim sel As String

        sel = Sql_Select_Set()

        Try
            cn.Connect("kokuho")
            ds = cn.ExecuteSql3(sel, -1)

            'RDLCオープン
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = rep & "HK34B印.rdlc"

            'データセットの設定
            datasource.Name = "DataSet1"
            ' Only the first result table is bound, and the name "DataSet1" must match the dataset
            ' name the report definition expects.
            datasource.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(datasource)

            Dim imageBytes As Byte()
            'レポートのpdfファイル作成
            imageBytes = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            'レポートの表示
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(imageBytes)

            ' Response.End raises a ThreadAbortException, which the first Catch swallows so the
            ' PDF is not followed by an error alert; the Finally block still runs.
            Response.End()

        Catch thread_EX As System.Threading.ThreadAbortException
            ''放置
        Catch ex As Exception
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success, on error and on the abort from Response.End, so the connection is
            ' closed in every case.
            cn.Disconnect()
            ds.Dispose()
            datasource = Nothing
        End Try

    End Sub

    '*****************************************************************
    Private Function Sql_Select_Set() As String
        Dim WK_Select, setStr, wrkstr As String
        WK_Select = ""

        ' The four Wareki columns are constant strings for the fiscal year two years back, one
        ' year back, the year itself and the next year, with spaces removed.
        setStr = "select " _
      & " tb1.H0011 as tb1_H0011" _
      & ",tb1.H0012 as tb1_H0012" _
      & ",tb1.HCD as tb1_HCD" _
      & ",tb1.H0041 as tb1_H0041" _
      & ",tb1.H0042 as tb1_H0042" _
      & ",tb1.NENDO as tb1_NENDO" _
      & ",tb1.TCD as tb1_TCD" _
      & ",tb1.H0061 as tb1_H0061" _
      & ",tb1.H0062 as tb1_H0062" _
      & ",tb1.H0071 as tb1_H0071" _
      & ",tb1.H0072 as tb1_H0072" _
      & ",tb1.H0081 as tb1_H0081" _
      & ",tb1.H0082 as tb1_H0082" _
      & ",tb1.H0091 as tb1_H0091" _
      & ",tb1.H0092 as tb1_H0092" _
      & ",(select DIV from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as DIV" _
      & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02" _
      & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01" _
      & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki" _
      & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1" _
      & ", hm1.TNM as hm1_TNM" _
      & ", hm1.HNM as hm1_HNM" _
      & ", tm1.TNM as tm1_TNM" _
      & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" _
      & ", jm1.印刷F as jm1_印刷F" _
      & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付" _
      & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間" _
      & ", gm1.GENGO as gm1_GENGO" _
      & ", gm1.SDATE as gm1_SDATE" _
      & ", gm2.GENGO as gm2_GENGO" _
      & ", gm2.SDATE as gm2_SDATE" _
     & ", gm3.GENGO as gm3_GENGO" _
     & ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so insurer numbers 1–299, 0 and 999 go back three months and
        ' all others two. For example, month 2015-11 with insurer 150 gives 2015-08, and with
        ' insurer 400 gives 2015-09. IIf evaluates both DateAdd calls either way.
        Dim d As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' The date goes into the SQL through the default Date-to-String conversion, so its text
        ' follows the current culture.
        setStr = setStr &
             ",'" & d & "' as stuki" _
      & " from HENK03B as tb1" _
      & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD" _
      & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD" _
      & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Each GENGO join picks the era whose SDATE–EDATE range holds the fiscal year, the month
        ' or the stuki date, compared as yyyyMMdd strings.
        setStr = setStr &
         " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" &
         " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" &
         " left join GENGO as gm3 on gm3.SDATE <= '" & d.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & d.ToString("yyyyMMdd") & "'"

        ' If gikbn1 is 0, only the session's insurer is selected. If it is 1, every insurer whose
        ' master SEL is 1 is selected. Any other value matches neither branch and returns no rows.
        ' In all cases HCD must lie between 300 and 887.
        setStr = setStr & _
          "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
          " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
          " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " &
          " and   " & gikbn1.ToString & " = 0) " &
          "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) " &
          " and  tb1.HCD between 300 and 887"

        wrkstr = " ORDER BY tb1.hcd "

        WK_Select = setStr & wrkstr & ";"

        Sql_Select_Set = WK_Select

    End Function

    '*****************************************************************
    ''' <summary>
    ''' メッセージボックス
    ''' </summary>
    '*****************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim js As String
        js = "<script language=javascript>"
        ' The escaping keeps quotes or line breaks in either message from ending the alert string
        ' early.
        js &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        js &= "<" & "/script>"
        Response.Write(js)
    End Sub

End Class
