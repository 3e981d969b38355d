' Serves a PDF report built from one SQL query. Page_Load copies the session parameter struct into
' the page fields, and Sql_Select_Set then reads those fields, so the copy must come first. The
' query reads HENY012 joined to the insurer, prefecture, status and era tables, and it runs over
' ODBC. Its first table is bound as DataSet1 to the local H0102印.rdlc report, which is rendered to
' PDF and written to the response. Errors other than a thread abort are shown as a JavaScript
' alert through JMsgBox.
Option Explicit On
Imports Microsoft.Reporting.WebForms
Imports System.Threading.Thread


Public Class H0102印
    Inherits System.Web.UI.Page

    Dim guserid As String                           'ユーザＩＤ
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                      '都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                         '保険者番号
    Dim gﾈﾝｹﾞﾂ As Date                              '年月
    Dim gﾈﾝﾄﾞ As Date                               '年度
    Dim gdiv As Integer                             'マスタ種類
    Dim gmenu As String                             '処理名
    Dim gikbn1 As Integer                           '法定負担率ｵﾝﾗｲﾝ患者負担軽減特例考慮
    Dim gikbn2 As Integer                           '増減率ｵﾝﾗｲﾝ患者負担軽減特例考慮
    Dim gikbn3 As Integer                           'ｵﾝﾗｲﾝ診療分を集計に含める
    Dim gskbn1 As String                           '減免等
    Dim gskbn2 As String                           '割増賦課
    Dim gskbn3 As String                           '2段階賦課
    Dim gchkkey As String                         '無処理
    Dim gupdchk(8) As String                        '無処理
    Dim cm As New ClsCommon '共通クラス
    ''' <summary>
    ''' Starts empty and is replaced by the struct stored in Session("Param"), which supplies every
    ''' value read below.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then
            ' Redirect with one argument ends the response, so the field copies below run only
            ' when a session struct exists.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid                 'ユーザＩＤ
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ         '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ             '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                   '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                      '年度
        gdiv = pm.gdiv                        'マスタ種類
        gmenu = pm.gmenu                      '処理名
        gikbn1 = pm.gikbn1                    '法定負担率 ｵﾝﾗｲﾝ患者負担軽減特例考慮
        gikbn2 = pm.gikbn2                     '増減率 ｵﾝﾗｲﾝ患者負担軽減特例考慮
        gikbn3 = pm.gikbn3                     'ｵﾝﾗｲﾝ診療分を集計に含める
        gskbn1 = pm.gskbn1                    '減免等
        gskbn2 = pm.gskbn2                      '割増賦課
        gskbn3 = pm.gskbn3                      '2段階賦課
        ' Key layout is yyyy of 年度, yyyyMM of 年月, then the prefecture (2 digits), insurer (3
        ' digits) and gdiv (2 digits). For example, 2023, 2023-06, 5, 12 and 1 give
        ' "20232023060501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & _
                                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical path of the application root, where the .rdlc file is expected to be.
        Dim appPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        Dim da As New OdbcDbIf
        Dim srDtSet As New DataSet("DataSet1")
        Dim rds As New ReportDataSource()
        Dim strSQL As String

        strSQL = Sql_Select_Set()

        Try
            da.Connect("kokuho")
            ' Only Tables(0) of the returned set is bound to the report below.
            srDtSet = da.ExecuteSql3(strSQL, -1)

            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = appPath + "H0102印.rdlc"


            ' This name must match the dataset name used inside the .rdlc, or the report finds no
            ' data.
            rds.Name = "DataSet1"
            rds.Value = srDtSet.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            ' Renders the whole report to PDF bytes, with default device info and no stream
            ' callbacks.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            'バッファを画面に書き出す
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException. The empty catch below absorbs it, so no
            ' alert text is appended after the PDF bytes.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' The message goes into the response as a script alert instead of the PDF.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on both success and failure, so the ODBC connection is always released.
            da.Disconnect()
            srDtSet.Dispose()
            rds = Nothing
        End Try

    End Sub

    ' SQL作成
    Private Function Sql_Select_Set() As String

        Dim iSQLtx10 As String = ""

        ' The statement is built by string concatenation, with the page fields inserted directly
        ' as literals.
        iSQLtx10 = "select "
        'ﾃﾞｰﾀ取得用
        iSQLtx10 += " tb1.NENDO as tb1_NENDO"
        iSQLtx10 += ",tb1.TCD as tb1_TCD"
        iSQLtx10 += ",tb1.HCD as tb1_HCD"
        iSQLtx10 += ",tb1.H0061 as tb1_H0061"
        iSQLtx10 += ",tb1.H0063 as tb1_H0063"
        iSQLtx10 += ",tb1.H0064 as tb1_H0064"
        iSQLtx10 += ",tb1.H0065 as tb1_H0065"
        iSQLtx10 += ",tb1.H0066 as tb1_H0066"
        iSQLtx10 += ",tb1.H0071 as tb1_H0071"
        iSQLtx10 += ",tb1.H0072 as tb1_H0072"
        iSQLtx10 += ",tb1.H0073 as tb1_H0073"
        iSQLtx10 += ",tb1.H0074 as tb1_H0074"
        iSQLtx10 += ",tb1.H0075 as tb1_H0075"
        iSQLtx10 += ",tb1.H0081 as tb1_H0081"
        iSQLtx10 += ",tb1.H0082 as tb1_H0082"
        iSQLtx10 += ",tb1.H0083 as tb1_H0083"
        iSQLtx10 += ",tb1.H0084 as tb1_H0084"
        iSQLtx10 += ",tb1.H0085 as tb1_H0085"
        iSQLtx10 += ",tb1.H0121 as tb1_H0121"
        iSQLtx10 += ",tb1.H0122 as tb1_H0122"
        iSQLtx10 += ",tb1.H0123 as tb1_H0123"
        iSQLtx10 += ",tb1.H0124 as tb1_H0124"
        iSQLtx10 += ",tb1.H0125 as tb1_H0125"
        iSQLtx10 += ",tb1.H0141 as tb1_H0141"
        iSQLtx10 += ",tb1.H0142 as tb1_H0142"
        iSQLtx10 += ",tb1.H0143 as tb1_H0143"
        iSQLtx10 += ",tb1.H0144 as tb1_H0144"
        iSQLtx10 += ",tb1.H0145 as tb1_H0145"
        iSQLtx10 += ",tb1.H0171 as tb1_H0171"
        iSQLtx10 += ",tb1.H0172 as tb1_H0172"
        iSQLtx10 += ",tb1.H0173 as tb1_H0173"
        iSQLtx10 += ",tb1.H0174 as tb1_H0174"
        iSQLtx10 += ",tb1.H0175 as tb1_H0175"
        ' Per-row subquery that fetches the insurer's DIV from 保険者マスタ by the same TCD/HCD pair.
        iSQLtx10 += ",(select DIV from 保険者マスタ where " & _
                        " TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as DIV"

        ' Four era labels (two years before, one year before, the year itself and one year after
        ' 年度) are computed here. Spaces are stripped and each label becomes a constant column for
        ' the report headings.
        iSQLtx10 += ",'" & cm.GetWareki(CType(DateAdd("yyyy", -2, gﾈﾝﾄﾞ), String)).Replace(" ", "") & "' as Wareki02"
        iSQLtx10 += ",'" & cm.GetWareki(CType(DateAdd("yyyy", -1, gﾈﾝﾄﾞ), String)).Replace(" ", "") & "' as Wareki01"
        iSQLtx10 += ",'" & cm.GetWareki(CType(gﾈﾝﾄﾞ, String)).Replace(" ", "") & "' as Wareki"
        iSQLtx10 += ",'" & cm.GetWareki(CType(DateAdd("yyyy", 1, gﾈﾝﾄﾞ), String)).Replace(" ", "") & "' as Wareki1"
        '保険者マスタ
        iSQLtx10 += ", hm1.TNM as hm1_TNM"
        iSQLtx10 += ", hm1.HNM as hm1_HNM"
        '都道府県ﾏｽﾀ
        iSQLtx10 += ", tm1.TNM as tm1_TNM"
        '旧保険者ｺｰﾄﾞ対応
        iSQLtx10 += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        '状況ファイル
        iSQLtx10 += ", jm1.印刷F as jm1_印刷F"
        iSQLtx10 += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        iSQLtx10 += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        '元号マスタ '年度
        iSQLtx10 += ", gm1.GENGO as gm1_GENGO"
        iSQLtx10 += ", gm1.SDATE as gm1_SDATE"
        '元号マスタ '年月
        iSQLtx10 += ", gm2.GENGO as gm2_GENGO"
        iSQLtx10 += ", gm2.SDATE as gm2_SDATE"
        '元号マスタ '集計用年月
        iSQLtx10 += ", gm3.GENGO as gm3_GENGO"
        iSQLtx10 += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so insurer 0, 1–299 or 999 gets 3 months before 年月, and any
        ' other insurer gets 2. For example, 年月 2023-06-01 with insurer 12 gives 2023-03-01, and
        ' with insurer 400 it gives 2023-04-01.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is inserted through its default string conversion, so its text follows the
        ' current culture.
        iSQLtx10 += ",'" & stuki & "' as stuki"

        iSQLtx10 += " from HENY012 as tb1"

        iSQLtx10 += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        iSQLtx10 += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        iSQLtx10 += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Each GENGO join picks the era row whose SDATE–EDATE range contains the given date,
        ' compared as yyyyMMdd strings.
        iSQLtx10 += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"  'EDATEを条件を追加
        iSQLtx10 += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" 'EDATEを条件を追加
        iSQLtx10 += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'" 'EDATEを条件を追加

        ' If gikbn1 is 0, only the selected insurer matches. If it is 1, every insurer flagged
        ' SEL=1 in 保険者マスタ matches. Any other value matches nothing, and rows outside HCD 300–887
        ' are always excluded.
        iSQLtx10 += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                         " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & _
                         "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) " & _
                                " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1)) " & _
                         " and  tb1.HCD between 300 and 887"
        ' Rows reach the report in insurer-code order.
        iSQLtx10 += " ORDER BY tb1.hcd "
        iSQLtx10 += ";"

        Return iSQLtx10

    End Function

    ''' <summary>
    ''' Both texts are JavaScript-escaped and shown in one alert separated by a newline, written
    ''' straight into the page output.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim s As String
        s = "<script language=javascript>"
        s += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        s += "</script>"
        Response.Write(s)
    End Sub


End Class
