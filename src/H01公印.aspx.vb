' Produces a PDF report for the request's session parameters. Page_Load copies the session's
' Param_Struct into fields, and Sql_Select_Set reads those fields, so the query can only be built
' after they are assigned. The query runs over ODBC, and its first result table is bound to a
' local RDLC report as "DataSet1". The report is rendered to PDF and streamed as the whole
' response. Any failure other than the thread abort that ends the response is shown in the browser
' as an alert by JMsgBox, and the connection is closed in Finally either way.
Imports System.Data.Odbc
Public Class H01公印
    Inherits System.Web.UI.Page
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
    Private gchkkey As String      '更新チェック用キー
    Private gupdchk(8) As String   '更新チェック用

    Dim cm As New ClsCommon
    Dim pm As ClsCommon.Param_Struct = Nothing

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Response.Redirect(url) ends the response, so execution does not fall through with pm
        ' still Nothing.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid                 'ﾕｰｻﾞｰID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ       '都道府県番号       strmenu.Aspxから渡される。
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ   '保険者番号　　　　　 strmenu.Aspxから渡される。
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ               '年月               D02.Aspxから渡される。
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                   '年度               D02.Aspxから渡される。
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' Key is year of 年度, then yyyyMM of 年月, then 2-digit prefecture, 3-digit insurer and
        ' 2-digit div. For example 2023, 2023-05, 1, 999, 3 gives "20232023050199903".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'ﾌｫﾙﾀﾞ取得
        Dim serverPass As String
        ' Physical folder of the application root; the .rdlc file is expected to sit directly in
        ' it.
        serverPass = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim Con As New OdbcDbIf
        Dim ds1 As New DataSet("DataSet1")                                   ' DataSet の作成
        Dim ReportDataSource As New Microsoft.Reporting.WebForms.ReportDataSource()

        Dim Sql As String = Sql_Select_Set()

        Try
            Con.Connect("kokuho")
            ds1 = Con.ExecuteSql3(Sql, -1)   ' 自動処理

            ' Reset clears any previous report definition and data sources before the path and
            ' source are set again.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = serverPass & "H01公印.rdlc"

            ' Must match the dataset name declared inside H01公印.rdlc or rendering fails.
            ReportDataSource.Name = "DataSet1"
            ReportDataSource.Value = ds1.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(ReportDataSource)

            'HTTPストリームにバイナリーデータを書き込み
            Dim bytRep() As Byte = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"    'ContentType プロパティの設定
            Response.BinaryWrite(bytRep)                'データの書き込み
            ' Response.End raises ThreadAbortException, which the first Catch absorbs; Finally
            ' still disconnects.
            Response.End()                              'ブラウザに書き込んだデータを送る

            ds1.Dispose()                               'ds1の解放
            ReportDataSource = Nothing

        Catch ex As Threading.ThreadAbortException
            'Response.Redirect による例外をキャッチしてしまうため、
            '特に何もしない例外処理が必要
        Catch ex As Exception
            ' Writes an alert script into the response instead of the PDF, naming the failing
            ' routine and the message.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            Con.Disconnect()                             '切断
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SELECT over HENY01公 with insurer, prefecture and era master rows left-joined.
    ''' Every parameter is inlined as a literal, so the text depends on the fields set in Page_Load.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim strsqlcomm As String = ""
        strsqlcomm = "select "
        strsqlcomm += " tb1.H0061 as tb1_H0061"
        strsqlcomm += ",tb1.H0063 as tb1_H0063"
        strsqlcomm += ",tb1.H0064 as tb1_H0064"
        strsqlcomm += ",tb1.H0065 as tb1_H0065"
        strsqlcomm += ",tb1.H0066 as tb1_H0066"
        strsqlcomm += ",tb1.H0071 as tb1_H0071"
        strsqlcomm += ",tb1.H0072 as tb1_H0072"
        strsqlcomm += ",tb1.H0073 as tb1_H0073"
        strsqlcomm += ",tb1.H0074 as tb1_H0074"
        strsqlcomm += ",tb1.H0075 as tb1_H0075"
        strsqlcomm += ",tb1.H0081 as tb1_H0081"
        strsqlcomm += ",tb1.H0082 as tb1_H0082"
        strsqlcomm += ",tb1.H0083 as tb1_H0083"
        strsqlcomm += ",tb1.H0084 as tb1_H0084"
        strsqlcomm += ",tb1.H0085 as tb1_H0085"
        strsqlcomm += ",tb1.NENDO as tb1_NENDO"
        strsqlcomm += ",tb1.TCD as tb1_TCD"
        strsqlcomm += ",tb1.HCD as tb1_HCD"
        strsqlcomm += ",tb1.H0121 as tb1_H0121"
        strsqlcomm += ",tb1.H0122 as tb1_H0122"
        strsqlcomm += ",tb1.H0123 as tb1_H0123"
        strsqlcomm += ",tb1.H0124 as tb1_H0124"
        strsqlcomm += ",tb1.H0125 as tb1_H0125"
        strsqlcomm += ",tb1.H0141 as tb1_H0141"
        strsqlcomm += ",tb1.H0142 as tb1_H0142"
        strsqlcomm += ",tb1.H0143 as tb1_H0143"
        strsqlcomm += ",tb1.H0144 as tb1_H0144"
        strsqlcomm += ",tb1.H0145 as tb1_H0145"
        strsqlcomm += ",tb1.H0171 as tb1_H0171"
        strsqlcomm += ",tb1.H0172 as tb1_H0172"
        strsqlcomm += ",tb1.H0173 as tb1_H0173"
        strsqlcomm += ",tb1.H0174 as tb1_H0174"
        strsqlcomm += ",tb1.H0175 as tb1_H0175"
        strsqlcomm += ",tb1.H0309 as tb1_H0309"

        '和暦関数で取得して、半角スペースを削除する。
        strsqlcomm += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        strsqlcomm += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        strsqlcomm += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        strsqlcomm += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"

        strsqlcomm += ", hm1.TNM as hm1_TNM"
        strsqlcomm += ", hm1.HNM as hm1_HNM"
        strsqlcomm += ", tm1.TNM as tm1_TNM"
        ' Shows the old insurer code when one is set (greater than 0), otherwise the current code,
        ' zero-padded to three digits: 7 becomes "007".
        strsqlcomm += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000')" &
                      " else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' gm1, gm2 and gm3 are the era rows whose SDATE–EDATE range holds 年度, 年月 and the stuki
        ' date respectively. Being left joins, they come back null when no era covers the date.
        strsqlcomm += ", gm1.GENGO as gm1_GENGO"
        strsqlcomm += ", gm1.SDATE as gm1_SDATE"
        strsqlcomm += ", gm2.GENGO as gm2_GENGO"
        strsqlcomm += ", gm2.SDATE as gm2_SDATE"
        strsqlcomm += ", gm3.GENGO as gm3_GENGO"
        strsqlcomm += ", gm3.SDATE as gm3_SDATE"

        Dim p_d As Date

        ' And binds tighter than Or, so the test is 1–299, 0 or 999. With 年月 2023-05-01, insurer
        ' 150 gives 2023-02-01 and insurer 300 gives 2023-03-01. IIf evaluates both DateAdd calls
        ' regardless.
        p_d = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strsqlcomm += ",'" + p_d + "' as stuki"

        strsqlcomm += " from " & "HENY01公 as tb1"
        strsqlcomm += " left join " + "保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsqlcomm += " left join " + "都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Dates are written as yyyyMMdd strings, so the range test relies on SDATE/EDATE comparing
        ' in that same form.
        strsqlcomm += " left join " + "GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        strsqlcomm += " left join " + "GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsqlcomm += " left join " + "GENGO as gm3 on gm3.SDATE <= '" & p_d.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & p_d.ToString("yyyyMMdd") & "'"

        ' The insurer code is fixed at 999, so only that row per 年度 and prefecture is returned. 年度
        ' is inlined in the Date's default string form.
        strsqlcomm += "  where " &
                      "tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  " &
                      "tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  " &
                      "tb1.HCD = 999"

        strsqlcomm += " ORDER BY tb1.hcd "
        strsqlcomm += ";"

        Return strsqlcomm

    End Function


    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim strmsg As String = "<script language=javascript>"

        ' Both parts are escaped with JavaScriptStringEncode so quotes or line breaks in a message
        ' cannot end the string literal early. The "\n" puts them on two lines.
        strmsg += "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"

        strmsg += "<" & "/script>"
        Response.Write(strmsg)
    End Sub


End Class
