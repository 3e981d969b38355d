' Turns the report settings held in Session("Param") into a single SQL query, runs it over ODBC
' and streams the result back as a PDF built from the H0601印.rdlc local report. Page_Load copies
' the session parameters into the page fields first, because Sql_Select_Set reads those fields to
' inline the year, month, prefecture, insurer and selection flag into the SQL text. The query's
' first table becomes report data source "DataSet1", and the rendered bytes are written to the
' response, which then ends. Any other error is shown as a browser alert through JMsgBox, and the
' ODBC connection is closed in every path.
Imports Microsoft.AspNet.Identity
Imports System.Net.Mime.MediaTypeNames
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class H0601印
    Inherits System.Web.UI.Page
    Dim guserid As String
    ''' <summary>
    ''' Inlined into the WHERE clause as tb1.TCD.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Besides selecting tb1.HCD, this decides whether the treatment month is three or two months
    ''' back.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' The month that stuki is counted back from, and the date used for the gm2 GENGO range lookup.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Matched against tb1.NENDO and used for the gm1 lookup and the four Wareki columns.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    ''' <summary>
    ''' 0 restricts the query to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, while 1 takes every row whose
    ''' 保険者マスタ entry has SEL = 1.
    ''' </summary>
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Built from zero-padded parts, e.g. year 2019, month 2019/06, TCD 1, HCD 5, div 3 give "2019"
    ''' &amp; "201906" &amp; "01" &amp; "005" &amp; "03" = "20192019060100503".
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rptpath As String
        Dim odc As OdbcDbIf
        Dim ds As DataSet
        Dim rds As Microsoft.Reporting.WebForms.ReportDataSource
        Dim strSQL As String

        ' Response.Redirect ends the request by raising ThreadAbortException, so nothing below
        ' runs when the session has expired.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If
        '
        'パラメータ設定
        '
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
        '
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        '
        rptpath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        ' Created before the Try block so the Finally can always call Disconnect on it.
        odc = New OdbcDbIf
        '
        ds = New DataSet("DataSet1")
        rds = New Microsoft.Reporting.WebForms.ReportDataSource()
        ' The SQL has to be built after the field copy above, since every inlined value comes from
        ' those fields.
        strSQL = Sql_Select_Set()

        Try
            ' DB接続
            odc.Connect("kokuho")
            ' SELECT文実行（抽出結果はデータセットに保持）
            ds = odc.ExecuteSql3(strSQL, -1)

            '　レポートの初期化
            ReportViewer1.Reset()


            'レポートファイルの場所(ローカルからの相対パス)を指定
            ReportViewer1.LocalReport.ReportPath = rptpath + "H0601印.rdlc"
            'データソースの設定
            rds.Name = "DataSet1"
            ' Only the first table is used, and its name must match the dataset name the rdlc
            ' expects, "DataSet1".
            rds.Value = ds.Tables(0)
            '
            ReportViewer1.LocalReport.DataSources.Add(rds)

            '変数の定義（バイナリ格納用）	 
            Dim bytes As Byte()
            ' Render fills these ByRef, but only the returned byte array is used.
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim extension As String = Nothing
            Dim streamids As String() = Nothing
            Dim warnings As Microsoft.Reporting.WebForms.Warning() = Nothing
            'PDFファイル出力の実行
            bytes = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)

            ' The dataset can be released here because rendering has already read all the rows.
            ds.Dispose()
            rds = Nothing

            '初期化
            Response.ContentType = "Application/pdf"

            ' 出力！ 
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, which the first Catch swallows so no alert
            ' is shown, while Finally still disconnects.
            Response.End()

        Catch exp As System.Threading.ThreadAbortException
            'エラー通知は出さない
        Catch exp As Exception
            ' The alert script is written into the response and Exit Sub still runs Finally.
            Call JMsgBox("Page_Load", exp.Message)
            Exit Sub
        Finally
            ' ＤＢ切断
            odc.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one SELECT by concatenation with every parameter inlined as literal text; each tb1
    ''' column is aliased with a tb1_ prefix, and the other tables' columns with hm1_, tm1_, jm1_ or
    ''' gm prefixes.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim rtn As String = ""
        Dim SqlW As String

        rtn = "select "
        rtn = rtn & " tb1.H0021 as tb1_H0021"
        rtn = rtn & ",tb1.H0031 as tb1_H0031"
        rtn = rtn & ",tb1.H0032 as tb1_H0032"
        rtn = rtn & ",tb1.H0033 as tb1_H0033"
        rtn = rtn & ",tb1.H0041 as tb1_H0041"
        rtn = rtn & ",tb1.H0043 as tb1_H0043"
        rtn = rtn & ",tb1.H0061 as tb1_H0061"
        rtn = rtn & ",tb1.H0071 as tb1_H0071"
        rtn = rtn & ",tb1.H0073 as tb1_H0073"
        rtn = rtn & ",tb1.H0081_A as tb1_H0081_A"
        rtn = rtn & ",tb1.H0122 as tb1_H0122"
        rtn = rtn & ",tb1.H0074 as tb1_H0074"
        rtn = rtn & ",tb1.H0154 as tb1_H0154"
        rtn = rtn & ",tb1.H0011 as tb1_H0011"
        rtn = rtn & ",tb1.H0012 as tb1_H0012"
        rtn = rtn & ",tb1.H0013 as tb1_H0013"
        rtn = rtn & ",tb1.H0051 as tb1_H0051"
        rtn = rtn & ",tb1.H0052 as tb1_H0052"
        rtn = rtn & ",tb1.H0112 as tb1_H0112"
        rtn = rtn & ",tb1.NENDO as tb1_NENDO"    '年度 
        rtn = rtn & ",tb1.TCD as tb1_TCD"        '都道府県番号
        rtn = rtn & ",tb1.HCD as tb1_HCD"        '保険者番号
        rtn = rtn & ",tb1.H0053 as tb1_H0053"    '旧保険者番号
        rtn = rtn & ",tb1.H0092 as tb1_H0092"    '生保・公費番号１
        rtn = rtn & ",tb1.H0184 as tb1_H0184"    '引当額０４
        rtn = rtn & ",tb1.H0164 as tb1_H0164"    '引当額０２
        rtn = rtn & ",tb1.H0192 as tb1_H0192"    '人数０１
        rtn = rtn & ",tb1.H0134 as tb1_H0134"    '人数０４
        rtn = rtn & ",tb1.H0174 as tb1_H0174"    '人数０５
        rtn = rtn & ",tb1.H0202 as tb1_H0202"    '人数０６
        rtn = rtn & ",tb1.H0212 as tb1_H0212"    '医療給付費０１
        rtn = rtn & ",tb1.H0102 as tb1_H0102"    '医療給付費０２
        rtn = rtn & ",tb1.H0144 as tb1_H0144"    '医療給付費０３
        rtn = rtn & ",tb1.H0244 as tb1_H0244"    '合計医療給付費０３
        rtn = rtn & ",tb1.H0264 as tb1_H0264"    '支払基金給付額０２
        rtn = rtn & ",tb1.H0254 as tb1_H0254"    '施設等給付金額０４
        rtn = rtn & ",tb1.H0234 as tb1_H0234"    '施設の日数０４
        rtn = rtn & ",tb1.H0222 as tb1_H0222"    '請求延日数０２
        rtn = rtn & ",tb1.H0274 as tb1_H0274"    '特別高額医療請求延日数０４
        rtn = rtn & ",tb1.H0284 as tb1_H0284"    '特別高額医療共同請求件数０４
        rtn = rtn & ",tb1.H0291 as tb1_H0291"    '（高額療養費）請求件数０１
        rtn = rtn & ",tb1.H0301 as tb1_H0301"    '（高額療養費）請求決定件数０１
        rtn = rtn & ",tb1.H0311 as tb1_H0311"    '（高額療養費）請求決定額０１
        rtn = rtn & ",tb1.H0321 as tb1_H0321"    '高額療養費支給申請書受理件数０１
        rtn = rtn & ",tb1.H0292 as tb1_H0292"    '（支給申請）請求件数０２
        rtn = rtn & ",tb1.H0293 as tb1_H0293"    '（支給申請）請求件数０３
        rtn = rtn & ",tb1.H0313 as tb1_H0313"    '（支給申請）請求決定件数０３
        rtn = rtn & ",tb1.H0314 as tb1_H0314"    '（支給申請）請求決定件数０４
        rtn = rtn & ",tb1.H0331 as tb1_H0331"    '（支給申請）請求決定額０１
        rtn = rtn & ",tb1.H0341 as tb1_H0341"    '（支給申請）請求決定額０２
        rtn = rtn & ",tb1.H0351 as tb1_H0351"    '（支給申請）請求決定額０３
        rtn = rtn & ",tb1.H0332 as tb1_H0332"    '（現物給付）請求決定額０１
        rtn = rtn & ",tb1.H0342 as tb1_H0342"    '（現物給付）請求決定額０２
        rtn = rtn & ",tb1.H0352 as tb1_H0352"    '（現物給付）請求決定額０３
        rtn = rtn & ",tb1.H0333 as tb1_H0333"    '内、世帯合算請求額０１
        rtn = rtn & ",tb1.H0343 as tb1_H0343"    '内、世帯合算請求額０２
        rtn = rtn & ",tb1.H0353 as tb1_H0353"    '内、世帯合算請求額０３
        rtn = rtn & ",tb1.H0334 as tb1_H0334"    '内、多数回請求額０１
        rtn = rtn & ",tb1.H0344 as tb1_H0344"    '内、多数回請求額０２
        rtn = rtn & ",tb1.H0354 as tb1_H0354"    '内、多数回請求額０３
        rtn = rtn & ",tb1.H0372 as tb1_H0372"    '国庫負担・調整交付金額０１
        rtn = rtn & ",tb1.H0382 as tb1_H0382"    '都道府県調整交付金団体別決定額０１
        ' Four constant columns, repeated on every row, hold cm.GetWareki results with spaces
        ' stripped for gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years.
        rtn = rtn & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02" '和暦年度 - 2
        rtn = rtn & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01" '和暦年度 - 1
        rtn = rtn & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"      '和暦年度
        rtn = rtn & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1" '和暦年度 + 1
        rtn = rtn & ", hm1.TNM as hm1_TNM"      '都道府県名
        rtn = rtn & ", hm1.HNM as hm1_HNM"      '保険者名
        rtn = rtn & ", tm1.TNM as tm1_TNM"      '都道府県名
        ' Prefers oldhcd when it is positive; otherwise hcd, padded to three digits, so hcd 45
        ' with oldhcd 0 gives '045'.
        rtn = rtn & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" '旧保険者コード : 保険者コード
        rtn = rtn & ", jm1.印刷F as jm1_印刷F"      '印刷F
        rtn = rtn & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"      'チェック日付
        rtn = rtn & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"      'チェック時間

        rtn = rtn & ", gm1.GENGO as gm1_GENGO"      '元号（年度）
        rtn = rtn & ", gm1.SDATE as gm1_SDATE"      '開始日 (年度)
        rtn = rtn & ", gm2.GENGO as gm2_GENGO"      '元号（作表年月）
        rtn = rtn & ", gm2.SDATE as gm2_SDATE"      '開始日 (作表年月)
        rtn = rtn & ", gm3.GENGO as gm3_GENGO"      '元号 (診療月)
        rtn = rtn & ", gm3.SDATE as gm3_SDATE"      '開始日  

        ' 診療月を求める （保険者集約の場合は3ヶ月前、それ以外は2ヶ月前)
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                          DateAdd("m", -3, gﾈﾝｹﾞﾂ),
                          DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' The Date is turned into text by the default culture conversion, not a fixed format.
        rtn = rtn & ",'" & stuki & "' as stuki"              ' 診療月

        ' Left joins keep each HENY071 row even when a master, status or GENGO row is missing.
        rtn = rtn & " from HENY071 as tb1"
        rtn = rtn & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        rtn = rtn & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV = 'H' are joined.
        rtn = rtn & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' For a fiscal year of exactly 2019/01/01, the gm1 lookup uses the date five months later,
        ' 20190601; every other year uses gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            rtn = rtn & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            rtn = rtn & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If


        ' GENGO rows are picked by comparing yyyyMMdd strings against SDATE and EDATE.
        rtn = rtn & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        rtn = rtn & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' With gikbn1 = 0 a row must match the given HCD, and with 1 any HCD flagged SEL = 1
        ' qualifies. Both cases are still limited to HCD 300–887, so gikbn1 0 with HCD 150 returns
        ' no rows.
        SqlW = "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
               " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() &
               "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString & " = 0)" &
               " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " &
               " and  HCD = tb1.HCD)  = 1 " &
               " and   " & gikbn1.ToString & "= 1)) " &
               " and  tb1.HCD between 300 and 887"
        rtn = rtn & SqlW
        ' Rows reach the report in insurer-code order.
        rtn = rtn & " ORDER BY tb1.hcd "
        rtn = rtn & ";"
        Return rtn
    End Function

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim strScript As String

        strScript = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes so each message fits inside the single-quoted
        ' alert, and the literal \n becomes a line break in JavaScript.
        strScript = strScript & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strScript = strScript & "<" & "/script>"
        Response.Write(strScript)
    End Sub
End Class
