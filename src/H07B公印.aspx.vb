''' <summary>
''' Turns one prefecture's fiscal-year summary into a PDF. Page_Load first copies the session's
''' parameter structure into the page fields, because Sql_Select_Set reads those fields directly and
''' takes no arguments. The query result becomes the only data source of a local RDLC report, and
''' the rendered PDF bytes are written straight to the response. An exception other than the abort
''' raised by Response.End is shown as a browser alert through JMsgBox.
''' </summary>
Public Class H07B公印
    Inherits System.Web.UI.Page

    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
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
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        'パラメータ情報ｾｯﾄ
        If Session("Param") Is Nothing Then
            ' With only a URL, Redirect ends the request, so the field copies below run only when
            ' a parameter structure is present.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        guserid = pm.guserid                    'ﾕｰｻﾞID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ    '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ        '広域連合番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                      '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                        '年度
        gdiv = pm.gdiv                          'ｼｽﾃﾑ区分
        gmenu = pm.gmenu                        '作業中メニュー
        gikbn1 = pm.gikbn1                      '行配置1
        gikbn2 = pm.gikbn2                      '行配置2
        gikbn3 = pm.gikbn3                      '行配置3
        gskbn1 = pm.gskbn1                      '並び順1
        gskbn2 = pm.gskbn2                      '並び順2
        gskbn3 = pm.gskbn3                      '並び順3
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' This is the physical application root, where the .rdlc file is looked for.
        Dim strPath As String = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim con As New OdbcDbIf
        Dim ds1 As New System.Data.DataSet("DataSet1")
        Dim RprtDataset As New Microsoft.Reporting.WebForms.ReportDataSource
        Dim str_DATA As String 'ExecuteSqlで使うStringでないと動かない
        str_DATA = Sql_Select_Set()

        Try
            con.Connect("kokuho")

            ds1 = con.ExecuteSql3(str_DATA, -1)

            ' Reset clears any earlier report definition and data sources before this request's
            ' report is set up.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = strPath & "H07B公印.rdlc"
            ' This name has to match the dataset name inside the .rdlc, or the report cannot bind
            ' its data.
            RprtDataset.Name = "DataSet1"
            RprtDataset.Value = ds1.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(RprtDataset)
            Dim bytes() As Byte = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException. The empty first Catch absorbs it so it is
            ' not reported as an error, and Finally still disconnects.
            Response.End()

            ds1.Dispose()
            RprtDataset = Nothing

        Catch ex1 As System.Threading.ThreadAbortException

        Catch ex As Exception
            ' The method name and the exception text go to the user as a JavaScript alert instead
            ' of an error page.
            JMsgBox("Page_Load", ex.Message)
        Finally
            con.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' The SQL is built as one string with every value inlined. Era labels and the start month are
    ''' computed here in VB and returned as constant columns next to the table data.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim Sql_Str_Main As String = ""
        '999で集計しているので内訳として表示できる都道府県内訳がEXCEL出力のみとなるため
        Sql_Str_Main = "select "
        Sql_Str_Main &= " tb1.NENDO as tb1_NENDO"
        Sql_Str_Main &= ",tb1.TCD as tb1_TCD"
        Sql_Str_Main &= ",tb1.HCD as tb1_HCD"
        Sql_Str_Main &= ",tb1.H5211 as tb1_H5211"
        Sql_Str_Main &= ",tb1.H5214 as tb1_H5214"
        Sql_Str_Main &= ",tb1.H5241 as tb1_H5241"
        Sql_Str_Main &= ",tb1.H5244 as tb1_H5244"
        Sql_Str_Main &= ",tb1.H5272 as tb1_H5272"

        Sql_Str_Main &= ",tb1.H5301 as tb1_H5301"
        Sql_Str_Main &= ",tb1.H5302 as tb1_H5302"
        Sql_Str_Main &= ",tb1.H5303 as tb1_H5303"

        Sql_Str_Main &= ",tb1.H5311 as tb1_H5311"
        Sql_Str_Main &= ",tb1.H5312 as tb1_H5312"
        Sql_Str_Main &= ",tb1.H5313 as tb1_H5313"
        Sql_Str_Main &= ",tb1.H5252 as tb1_H5252"

        Sql_Str_Main &= ",tb1.H5331 as tb1_H5331"

        ' These are era labels for the fiscal year from two years before to one year after, with
        ' spaces removed.
        Sql_Str_Main &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        Sql_Str_Main &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        Sql_Str_Main &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        Sql_Str_Main &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        Sql_Str_Main &= ", hm1.TNM as hm1_TNM"
        Sql_Str_Main &= ", hm1.HNM as hm1_HNM"
        Sql_Str_Main &= ", tm1.TNM as tm1_TNM"
        ' When the old code is positive, it replaces the current one in three-digit form, so an
        ' old code of 7 gives "007".
        Sql_Str_Main &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        Sql_Str_Main &= ", gm1.GENGO as gm1_GENGO"
        Sql_Str_Main &= ", gm1.SDATE as gm1_SDATE"
        Sql_Str_Main &= ", gm2.GENGO as gm2_GENGO"
        Sql_Str_Main &= ", gm2.SDATE as gm2_SDATE"
        Sql_Str_Main &= ", gm3.GENGO as gm3_GENGO"
        Sql_Str_Main &= ", gm3.SDATE as gm3_SDATE"

        '生保は現在日付前月、広連・都道府県は前月なのでﾊﾞｯｸﾞる
        Dim s_dt As Date = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' And binds tighter than Or, so insurer numbers 0, 1 to 299 and 999 go back three months
        ' and all others go back two. From a month of June, that gives March or April. The date is
        ' inlined in its default string form.
        Sql_Str_Main &= ",'" & s_dt & "' as stuki"

        Sql_Str_Main &= " from HENY08002公 as tb1"
        Sql_Str_Main &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        Sql_Str_Main &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Each GENGO join finds the era whose SDATE to EDATE range contains the given date,
        ' comparing yyyyMMdd strings.
        Sql_Str_Main &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"

        '和暦を月毎に取得する
        Sql_Str_Main &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 gives the era of the start month computed above.
        Sql_Str_Main &= " left join GENGO as gm3 on gm3.SDATE <= '" & s_dt.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & s_dt.ToString("yyyyMMdd") & "'"
        ' Only the prefecture's HCD 999 row for the fiscal year is selected.
        Sql_Str_Main &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999"
        Sql_Str_Main &= " ORDER BY tb1.hcd "
        Sql_Str_Main &= ";"

        'SQL文作成
        Return Sql_Str_Main

    End Function

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim strWk As String = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks, so a message cannot close the
        ' alert's string literal.
        strWk &= "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strWk &= "</script>"
        Response.Write(strWk)
    End Sub

End Class
