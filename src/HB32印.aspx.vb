Imports Microsoft.Reporting.WebForms
''' <summary>
''' Page that, on load, reads the session parameters, selects the HB03021 and HB03022 rows for the
''' logged-in prefecture and fiscal year, binds them to HB32印.rdlc and writes the rendered PDF
''' straight into the response.
''' </summary>
Public Class HB32印
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents ReportViewer1 As Global.Microsoft.Reporting.WebForms.ReportViewer
    Protected WithEvents ObjectDataSource1 As Global.System.Web.UI.WebControls.ObjectDataSource

    ''' <summary>
    ''' The values are refreshed from the session Param_Struct on each load. The query uses only the
    ''' fiscal year, year-month, prefecture code and insurer code.
    ''' </summary>
    Private guserid As String                       'ユーザー
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                'ログインした都道府県コード
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                'ユーザーマスタ保険者ｺｰﾄﾞ
    Private gﾈﾝｹﾞﾂ As Date                          '年月
    Private gﾈﾝﾄﾞ As Date                           '年度
    Private gdiv As Integer                         '都道府県は00、保険者は01～99
    Private gmenu As String                         'メニュー
    Private gikbn1 As Integer                       '１シート種別
    Private gikbn2 As Integer                       '連番
    Private gikbn3 As Integer                       '地方区分
    Private gskbn1 As String                        '１次集計区分
    Private gskbn2 As String                        '抽出条件１
    Private gskbn3 As String                        '抽出条件２
    Private gchkkey As String                       '状況チェック用
    Private gupdchk(8) As String                    '更新チェック用
    ''' <summary>
    ''' GetWareki on cm produces the year labels. The initial pm is overwritten by the session copy.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ﾊﾟﾗﾒｰﾀの取得
        If Session("Param") Is Nothing Then
            ' The redirect ends the response, so the page never continues with a default
            ' Param_Struct.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid                        'ユーザー
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ                'ログインした都道府県コード
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ                'ユーザーマスタ保険者ｺｰﾄﾞ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                          '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                           '年度
        gdiv = pm.gdiv                             '都道府県は00、保険者は01～99
        gmenu = pm.gmenu                           'メニュー
        gikbn1 = pm.gikbn1                         '１シート種別
        gikbn2 = pm.gikbn2                         '連番
        gikbn3 = pm.gikbn3                         '地方区分
        gskbn1 = pm.gskbn1                         '２次集計区分
        gskbn2 = pm.gskbn2                         '抽出条件１
        gskbn3 = pm.gskbn3                         '抽出条件２
        ' Key of 17 characters: yyyy of 年度, yyyyMM of 年月, then the prefecture, insurer and
        ' division padded to 2, 3 and 2 digits. For example, 2021, 2021/04, 27, 120 and 1 give
        ' "20212021042712001".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Set below to the application root's physical path, where HB32印.rdlc must sit.
        Dim wRpath As String

        '/// Ｒｐｔファイルのパス指定
        wRpath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        Dim wDB As New OdbcDbIf
        Dim odrTable As New DataSet("DataSet1")
        Dim wsqlcmd As String
        Dim dsReport As ReportDataSource = New ReportDataSource

        '/// データの読み込み
        wsqlcmd = Sql_Select_Set()

        ' Sql_Select_Set runs before this Try, so an exception raised inside it is not shown
        ' through JMsgBox.
        Try
            '/// データベースとの接続
            wDB.Connect("kokuho")
            ' The report receives only the first table of this DataSet.
            odrTable = wDB.ExecuteSql3(wsqlcmd, -1)
            '/// 帳票の出力開始
            ReportViewer1.Reset()
            ' The Reset just above drops previous definitions and data sources before this path is
            ' assigned.
            ReportViewer1.LocalReport.ReportPath = wRpath + "HB32印.rdlc"

            '/// ﾃﾞｰﾀｿｰｽの設定
            dsReport.Name = "DataSet1"
            ' "DataSet1" has to equal the dataset name inside the .rdlc file for the report to
            ' locate its rows.
            dsReport.Value = odrTable.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(dsReport)

            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim filenameExtension As String = Nothing
            Dim streamIds As String() = Nothing
            Dim warnings As Warning() = Nothing

            Dim bytes As Byte()
            ' No device info is passed, so the PDF renderer's defaults apply. The output
            ' parameters are filled in but never read.
            bytes = Me.ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, filenameExtension, streamIds, warnings)
            Me.Response.ContentType = "Application/pdf"
            Me.Response.BinaryWrite(bytes)
            ' Ending the response keeps page markup out of the PDF. The ThreadAbortException it
            ' raises is absorbed by the empty Catch so it is not alerted.
            Me.Response.End()

        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Other exceptions surface to the user only as an alert containing the message text.
            Call JMsgBox("Page_Load", ex.Message)
        Finally
            ' The connection is closed on success and on error. odrTable remains the empty initial
            ' DataSet when the query did not return.
            wDB.Disconnect()
            odrTable.Dispose()
            dsReport = Nothing
        End Try
    End Sub
    '/// 帳票データ格納用SQL文
    Private Function Sql_Select_Set() As String
        ' Every value is concatenated into the SQL as literal text. The aliases are the field
        ' names of the table the report is given.
        Dim wsel As String = ""

        '/// select用のSQLを作成
        wsel = "select "

        wsel = wsel & " tb1.NENDO as tb1_NENDO"
        wsel = wsel & ",tb1.TCD as tb1_TCD"
        wsel = wsel & ",tb1.HB0011 as tb1_HB0011"
        wsel = wsel & ",tb1.HB0012 as tb1_HB0012"
        wsel = wsel & ",tb1.HB0013 as tb1_HB0013"
        wsel = wsel & ",tb1.HB0014 as tb1_HB0014"
        wsel = wsel & ",tb1.HB0010 as tb1_HB0010"
        wsel = wsel & ",tb1.HB0002 as tb1_HB0002"

        wsel = wsel & ",tb2.HB011101 as tb2_HB011101"
        wsel = wsel & ",tb2.HB011201 as tb2_HB011201"
        wsel = wsel & ",tb2.HB011301 as tb2_HB011301"
        wsel = wsel & ",tb2.HB011401 as tb2_HB011401"


        ' Labels for 年度 shifted by -2, -1, 0 and +1 years, built by cm.GetWareki with spaces
        ' removed and repeated as constant values on each row.
        wsel = wsel & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "'" & " as Wareki02"
        wsel = wsel & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        wsel = wsel & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        wsel = wsel & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        wsel = wsel & ", hm1.TNM as hm1_TNM"
        wsel = wsel & ", hm1.HNM as hm1_HNM"
        wsel = wsel & ", tm1.TNM as tm1_TNM"
        ' Shows oldhcd when it is above zero, otherwise hcd, padded to three digits. A NULL oldhcd
        ' fails the test and falls through to hcd, and hcd 45 shows as '045'.
        wsel = wsel & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        wsel = wsel & ", jm1.印刷F as jm1_印刷F"
        wsel = wsel & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        wsel = wsel & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        wsel = wsel & ", gm1.GENGO as gm1_GENGO"
        wsel = wsel & ", gm1.SDATE as gm1_SDATE"
        wsel = wsel & ", gm2.GENGO as gm2_GENGO"
        wsel = wsel & ", gm2.SDATE as gm2_SDATE"
        wsel = wsel & ", gm3.GENGO as gm3_GENGO"
        wsel = wsel & ", gm3.SDATE as gm3_SDATE"


        ' Because And is evaluated before Or, codes 0, 1 to 299 and 999 use 年月 minus three months,
        ' and all others minus two. With 年月 2021/01/01, code 999 yields 2020/10/01 and code 400
        ' yields 2020/11/01.
        Dim set_stuki As Date = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' Inlined through the default Date-to-String conversion, so its format depends on the
        ' current culture.
        wsel = wsel & ",'" & set_stuki & "' as stuki"

        wsel = wsel & " from HB03021 as tb1"
        ' Only tb1 rows that match a tb2 row on year, prefecture and DIV to DIV01 survive. The
        ' later left joins keep rows even when master data is missing.
        wsel = wsel & " inner join HB03022 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        wsel = wsel & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        wsel = wsel & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Prefecture-level status, fixed to HCD 000 and DIV 'H'.
        wsel = wsel & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        ' With 年度 2019/01/01, gm1 is matched at 20190601, five months later. Other years match at
        ' 年度 itself.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            wsel = wsel & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            wsel = wsel & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 and gm3 choose the GENGO row whose SDATE and EDATE bracket 年月 and the stuki date
        ' respectively, comparing 8-digit yyyyMMdd text.
        wsel = wsel & " left join GENGO as gm2 on gm2.SDATE <= '" & (gﾈﾝｹﾞﾂ).ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & (gﾈﾝｹﾞﾂ).ToString("yyyyMMdd") & "'"
        wsel = wsel & " left join GENGO as gm3 on gm3.SDATE <= '" & set_stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & set_stuki.ToString("yyyyMMdd") & "'"

        ' Restricts output to the login prefecture and selected fiscal year. The year is written
        ' using its default string form.
        wsel = wsel & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()


        ' The report receives rows ordered by HB0002 within each year and prefecture.
        wsel = wsel & " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        wsel = wsel & ";"

        Return wsel
    End Function

    ''' <summary>
    ''' Emits a script alert with the two messages separated by a line break. Each part is escaped
    ''' by JavaScriptStringEncode so quotes cannot end the literal early.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim wMsg As String
        wMsg = "<script language=javascript>"
        wMsg = wMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        wMsg = wMsg & "</script>"
        Response.Write(wMsg)
    End Sub
End Class
