' Builds a PDF report when the page loads. Page_Load copies the session parameter structure into
' page fields, and Sql_Select_Set reads those fields to build one SELECT statement. That statement
' runs on the "kokuho" ODBC connection, its first result table is bound as DataSet1 to
' H0702Z印.rdlc, and the rendered PDF bytes are written straight to the response. Response.End
' finishes the request by raising ThreadAbortException, which has its own empty handler. Any other
' exception is shown to the browser as a JavaScript alert through JMsgBox.
Imports Microsoft.Reporting.WebForms
Imports System.Data.Odbc

Partial Public Class H0702Z印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields are filled from the session in Page_Load, and Sql_Select_Set reads them, so the
    ''' SQL can only be built after that copy has run.
    ''' </summary>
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

    ''' <summary>
    ''' Key layout is year, year+month, two-digit, three-digit and two-digit codes; for example
    ''' 2020, 2020/06, 13, 5 and 1 give "20202020061300501", 17 characters.
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String

    ''' <summary>
    ''' cm supplies GetWareki for the year labels; pm is replaced by the structure stored in the
    ''' session.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without the session structure the user is sent to the login page with mode=timeout;
        ' Response.Redirect(url) ends the response, so the code below does not run for that
        ' request.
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

        '機能区分	0:通常　１：委託処理
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3

        '処理区分	ログイン時設定
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        'キー : 年度 + データ年月 + 都道府県 + 保険者 + DIV
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        '帳票パス
        Dim ReportPath As String
        ' Maps the application root, with a trailing slash, to a physical folder so that appending
        ' the .rdlc file name gives the report's full path.
        ReportPath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        'データセット
        Dim odc As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rds As New ReportDataSource

        Dim SqlSelect As String

        ' The SQL is built outside the Try, so a failure while building it is not reported through
        ' JMsgBox.
        SqlSelect = Sql_Select_Set()
        Try
            '接続
            odc.Connect("kokuho")

            'Select SQL実行()

            '検診項目ﾃﾞｰﾀの一覧を取得する
            ds = odc.ExecuteSql3(SqlSelect, -1)


            '帳票処理準備
            ReportViewer1.Reset()

            'レポートパス
            ReportViewer1.LocalReport.ReportPath = ReportPath + "H0702Z印.rdlc"

            'データセット
            rds.Name = "DataSet1"
            ' Only the first table is bound, and the name "DataSet1" has to match the dataset name
            ' that the RDLC report expects.
            rds.Value = ds.Tables(0)

            '帳票データ追加
            ReportViewer1.LocalReport.DataSources.Add(rds)

            'PDF出力
            Dim bytes() As Byte
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim extension As String = Nothing
            Dim streamids() As String = Nothing
            Dim warnings() As Warning = Nothing
            ' Passing Nothing as device info renders with default PDF settings; mimeType,
            ' encoding, extension, streamids and warnings are output parameters filled by Render.
            bytes = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)

            '切断
            odc.Disconnect()

            '後処理
            ds.Dispose()
            rds = Nothing

            ' Disconnect and cleanup run before this line because Response.End raises
            ' ThreadAbortException, which jumps to the empty Catch below.
            Response.End()

        Catch thr As System.Threading.ThreadAbortException
            'PDF出力
        Catch ex As Exception
            ' Other errors go to the browser as an alert that names the method and gives the
            ' exception text, and the connection is then closed.
            JMsgBox("Page_Load", ex.Message)
            odc.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SELECT on HENY08021A with its master joins. Literal columns carry year labels
    ''' and stuki, and the filter values from the page fields are placed directly into the text.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim SqlSet As String
        SqlSet = ""

        SqlSet = "select "

        SqlSet = SqlSet & " tb1.NENDO as tb1_NENDO"
        SqlSet = SqlSet & ",tb1.TCD as tb1_TCD"
        SqlSet = SqlSet & ",tb1.HCD as tb1_HCD"
        SqlSet = SqlSet & ",tb1.H2171 as tb1_H2171"
        SqlSet = SqlSet & ",tb1.H2173 as tb1_H2173"
        SqlSet = SqlSet & ",tb1.H2177 as tb1_H2177"
        SqlSet = SqlSet & ",tb1.H204001 as tb1_H204001"
        SqlSet = SqlSet & ",tb1.H204002 as tb1_H204002"
        SqlSet = SqlSet & ",tb1.H204003 as tb1_H204003"
        SqlSet = SqlSet & ",tb1.H204004 as tb1_H204004"
        SqlSet = SqlSet & ",tb1.H204005 as tb1_H204005"
        SqlSet = SqlSet & ",tb1.H204006 as tb1_H204006"
        SqlSet = SqlSet & ",tb1.H204007 as tb1_H204007"
        SqlSet = SqlSet & ",tb1.H204008 as tb1_H204008"
        SqlSet = SqlSet & ",tb1.H204009 as tb1_H204009"
        SqlSet = SqlSet & ",tb1.H204101 as tb1_H204101"
        SqlSet = SqlSet & ",tb1.H204102 as tb1_H204102"
        SqlSet = SqlSet & ",tb1.H204103 as tb1_H204103"
        SqlSet = SqlSet & ",tb1.H204104 as tb1_H204104"
        SqlSet = SqlSet & ",tb1.H204105 as tb1_H204105"
        SqlSet = SqlSet & ",tb1.H204106 as tb1_H204106"
        SqlSet = SqlSet & ",tb1.H204107 as tb1_H204107"
        SqlSet = SqlSet & ",tb1.H204108 as tb1_H204108"
        SqlSet = SqlSet & ",tb1.H204109 as tb1_H204109"
        SqlSet = SqlSet & ",tb1.H204301 as tb1_H204301"
        SqlSet = SqlSet & ",tb1.H204302 as tb1_H204302"
        SqlSet = SqlSet & ",tb1.H204303 as tb1_H204303"
        SqlSet = SqlSet & ",tb1.H204304 as tb1_H204304"
        SqlSet = SqlSet & ",tb1.H204305 as tb1_H204305"
        SqlSet = SqlSet & ",tb1.H204306 as tb1_H204306"
        SqlSet = SqlSet & ",tb1.H204307 as tb1_H204307"
        SqlSet = SqlSet & ",tb1.H204308 as tb1_H204308"
        SqlSet = SqlSet & ",tb1.H204309 as tb1_H204309"
        SqlSet = SqlSet & ",tb1.H204601 as tb1_H204601"
        SqlSet = SqlSet & ",tb1.H204602 as tb1_H204602"
        SqlSet = SqlSet & ",tb1.H204603 as tb1_H204603"
        SqlSet = SqlSet & ",tb1.H204604 as tb1_H204604"
        SqlSet = SqlSet & ",tb1.H204605 as tb1_H204605"
        SqlSet = SqlSet & ",tb1.H204606 as tb1_H204606"
        SqlSet = SqlSet & ",tb1.H204607 as tb1_H204607"
        SqlSet = SqlSet & ",tb1.H204608 as tb1_H204608"
        SqlSet = SqlSet & ",tb1.H204609 as tb1_H204609"
        SqlSet = SqlSet & ",tb1.H204701 as tb1_H204701"
        SqlSet = SqlSet & ",tb1.H204702 as tb1_H204702"
        SqlSet = SqlSet & ",tb1.H204703 as tb1_H204703"
        SqlSet = SqlSet & ",tb1.H204704 as tb1_H204704"
        SqlSet = SqlSet & ",tb1.H204705 as tb1_H204705"
        SqlSet = SqlSet & ",tb1.H204706 as tb1_H204706"
        SqlSet = SqlSet & ",tb1.H204707 as tb1_H204707"
        SqlSet = SqlSet & ",tb1.H204708 as tb1_H204708"
        SqlSet = SqlSet & ",tb1.H204709 as tb1_H204709"
        SqlSet = SqlSet & ",tb1.H204201 as tb1_H204201"
        SqlSet = SqlSet & ",tb1.H204202 as tb1_H204202"
        SqlSet = SqlSet & ",tb1.H204203 as tb1_H204203"
        SqlSet = SqlSet & ",tb1.H204204 as tb1_H204204"
        SqlSet = SqlSet & ",tb1.H204205 as tb1_H204205"
        SqlSet = SqlSet & ",tb1.H204206 as tb1_H204206"
        SqlSet = SqlSet & ",tb1.H204207 as tb1_H204207"
        SqlSet = SqlSet & ",tb1.H204208 as tb1_H204208"
        SqlSet = SqlSet & ",tb1.H204209 as tb1_H204209"

        ' Four era-year labels are computed for two years before, one year before, the same year
        ' and one year after gﾈﾝﾄﾞ; spaces are removed and each label is returned as a constant
        ' column.
        SqlSet = SqlSet & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        SqlSet = SqlSet & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        SqlSet = SqlSet & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        SqlSet = SqlSet & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        SqlSet = SqlSet & ", hm1.TNM as hm1_TNM"
        SqlSet = SqlSet & ", hm1.HNM as hm1_HNM"
        SqlSet = SqlSet & ", tm1.TNM as tm1_TNM"
        ' Uses oldhcd when it is above zero and hcd otherwise, padded to three digits, so 5
        ' becomes "005".
        SqlSet = SqlSet & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SqlSet = SqlSet & ", jm1.印刷F as jm1_印刷F"
        SqlSet = SqlSet & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        SqlSet = SqlSet & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        SqlSet = SqlSet & ", gm1.GENGO as gm1_GENGO"
        SqlSet = SqlSet & ", gm1.SDATE as gm1_SDATE"

        SqlSet = SqlSet & ", gm2.GENGO as gm2_GENGO"
        SqlSet = SqlSet & ", gm2.SDATE as gm2_SDATE"

        SqlSet = SqlSet & ", gm3.GENGO as gm3_GENGO"
        SqlSet = SqlSet & ", gm3.SDATE as gm3_SDATE"

        Dim stuki As Date
        ' And binds tighter than Or, so the test is 1–299, 0 or 999, which goes back three months;
        ' any other code goes back two. From 2020/06/01, code 100 gives 2020/03/01 and code 400
        ' gives 2020/04/01.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' stuki is placed in the SQL in the default string form of the Date, which is not the
        ' yyyyMMdd form used for the GENGO joins.
        SqlSet = SqlSet & ",'" & stuki & "' as stuki"

        SqlSet = SqlSet & " from HENY08021A as tb1"
        SqlSet = SqlSet & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SqlSet = SqlSet & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Status rows are matched on year, both codes and the fixed DIV 'H'; the join is left, so
        ' missing status still returns the data row.
        SqlSet = SqlSet & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        '和暦元号マスタ
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' When gﾈﾝﾄﾞ is exactly 2019/01/01, the era lookup date moves five months later to
            ' 20190601; otherwise gﾈﾝﾄﾞ itself is looked up.
            SqlSet = SqlSet & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", +5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", +5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SqlSet = SqlSet & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 gives the era containing gﾈﾝｹﾞﾂ and gm3 the era containing stuki, each found by an
        ' SDATE/EDATE range test on yyyyMMdd strings.
        SqlSet = SqlSet & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        SqlSet = SqlSet & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        '主キー
        SqlSet = SqlSet & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        ' In the filter above, gikbn1 = 0 keeps only the session's HCD, and gikbn1 = 1 keeps every
        ' HCD whose 保険者マスタ SEL is 1. In both cases HCD must also be between 300 and 887, and the
        ' rows are ordered by HCD.
        SqlSet = SqlSet & " ORDER BY tb1.hcd "
        SqlSet = SqlSet & ";"

        Return SqlSet

    End Function

    ''' <summary>
    ''' Writes an inline script that shows pMsg1 and pMsg2 on two lines of a browser alert.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        Dim wMsg As String

        wMsg = "<script language=javascript>"
        ' Both texts are JavaScript-string encoded so that quotes or line breaks in an exception
        ' message cannot end the quoted alert argument.
        wMsg = wMsg & "alert(" & "'" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        wMsg = wMsg & "</script>"

        Response.Write(wMsg)

    End Sub

End Class
