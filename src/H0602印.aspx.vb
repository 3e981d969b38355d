' Builds a PDF report for the selected prefecture, insurer and fiscal year, and streams it
' straight into the HTTP response. Page_Load copies the session parameter structure into the page
' fields. Sql_Select_Set then builds one SELECT from those fields, so it must run after they are
' loaded. The query runs over the "kokuho" ODBC connection, and its first result table is bound as
' "DataSet1" to the local report H0602印.rdlc. The rendered bytes are written to the response. Any
' failure other than the thread abort raised by Response.End is shown through JMsgBox as a browser
' alert.
Imports Microsoft.Reporting.WebForms

Public Class H0602印
    ' 保険者情報統計表
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' These fields are refilled on every request from the session Param_Struct in Page_Load; the
    ''' page keeps no other copy between requests.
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

    Dim gupdchk(8) As String

    Dim gchkkey As String

    ''' <summary>
    ''' cm supplies GetWareki, which formats the era-year label columns built in Sql_Select_Set.
    ''' </summary>
    Private cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing session Param is treated as a timeout. Response.Redirect with one argument
        ' ends the response, so the field copies below do not run on that path.
        If (Session("Param") Is Nothing) Then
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

        ' The key joins fixed-width pieces. For example, fiscal year 2020-04-01, month 2020-06-01,
        ' prefecture 1, insurer 5 and div 3 give "2020" & "202006" & "01" & "005" & "03", a
        ' 17-character string.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
        & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'Report
        '【帳票】

        '1.レイアウトファイル（.rdlc）の物理パスを取得
        Dim RdlcPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")


        '2.データ接続情報のインスタンファイル作成
        Dim Conn As New OdbcDbIf

        '3.データセットの実体クラスを作成
        Dim Ds As New DataSet("DataSet1")

        '4.レポート型データソースの初期値を作成
        Dim Rd As New ReportDataSource

        '5.データソースを取得するためのSQL文取得
        Dim Sql As String = Sql_Select_Set()

        ' The SQL string is built before this block, so a failure inside Sql_Select_Set is not
        ' caught here.
        Try
            '6.データベースへ接続
            Conn.Connect("kokuho")

            '7.SQL文実行
            Ds = Conn.ExecuteSql3(Sql, -1)

            '8.レポートビューア初期化
            ReportViewer1.Reset()
            'レポートビューア の ローカルレポートプロパティへ設定
            '設定値（１で取得の物理ファイル名 + レイアウトファイル名）
            ReportViewer1.LocalReport.ReportPath = RdlcPath & "H0602印.rdlc"

            '★データセット
            'レポート型データソースにデータセットを設定
            '元帳票から設定値の参照が必須、なし場合、エラーとなる
            Rd.Name = "DataSet1"  '## デフォルトは、"DataSet1"
            ' Tables(0) requires ExecuteSql3 to return at least one table. The data source name
            ' must match the dataset name defined in the .rdlc layout.
            Rd.Value = Ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(Rd)

            'PDF出力
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render( _
                    "PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            'ContentTypeの設定
            Response.ContentType = "Application/pdf"
            'PDFの書き込み
            Response.BinaryWrite(bytes)
            ' On success Response.End raises ThreadAbortException, which the first Catch swallows,
            ' so the lines after it in this block do not run; the Disconnect in Finally still runs
            ' on every path.
            Response.End()

            '9.データベースを切断
            Conn.Disconnect()

            'データセットを破棄
            Ds.Dispose()
            Rd = Nothing


        Catch ex As System.Threading.ThreadAbortException
            '*** response.end を行うと発生するエラーのため
            '*** 正常処理

        Catch ex As Exception
            ' The alert script is written into the page output. Exit Sub still passes through
            ' Finally, so the connection is disconnected.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            Conn.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SELECT over HENY072 joined to the insurer, prefecture, status and GENGO masters.
    ''' The era-year labels and stuki are computed here and inlined as literal columns, so every row
    ''' carries the same values.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strsql As String = ""
        strsql = "select "
        strsql = strsql & " tb1.H0061 as tb1_H0061"
        strsql = strsql & ",tb1.H0071 as tb1_H0071"
        strsql = strsql & ",tb1.H0073 as tb1_H0073"
        strsql = strsql & ",tb1.H0081_A as tb1_H0081_A"
        strsql = strsql & ",tb1.H0122 as tb1_H0122"
        strsql = strsql & ",tb1.H0074 as tb1_H0074"
        strsql = strsql & ",tb1.H0154 as tb1_H0154"
        strsql = strsql & ",tb1.H0051 as tb1_H0051"
        strsql = strsql & ",tb1.H0052 as tb1_H0052"
        strsql = strsql & ",tb1.H0112 as tb1_H0112"
        strsql = strsql & ",tb1.NENDO as tb1_NENDO"
        strsql = strsql & ",tb1.TCD as tb1_TCD"
        strsql = strsql & ",tb1.HCD as tb1_HCD"
        strsql = strsql & ",tb1.H0053 as tb1_H0053"
        strsql = strsql & ",tb1.H0092 as tb1_H0092"
        strsql = strsql & ",tb1.H0184 as tb1_H0184"
        strsql = strsql & ",tb1.H0164 as tb1_H0164"
        strsql = strsql & ",tb1.H0192 as tb1_H0192"
        strsql = strsql & ",tb1.H0134 as tb1_H0134"
        strsql = strsql & ",tb1.H0174 as tb1_H0174"
        strsql = strsql & ",tb1.H0202 as tb1_H0202"
        strsql = strsql & ",tb1.H0212 as tb1_H0212"
        strsql = strsql & ",tb1.H0102 as tb1_H0102"
        strsql = strsql & ",tb1.H0144 as tb1_H0144"
        strsql = strsql & ",tb1.H0244 as tb1_H0244"
        strsql = strsql & ",tb1.H0264 as tb1_H0264"
        strsql = strsql & ",tb1.H0254 as tb1_H0254"
        strsql = strsql & ",tb1.H0234 as tb1_H0234"
        strsql = strsql & ",tb1.H0222 as tb1_H0222"
        strsql = strsql & ",tb1.H0274 as tb1_H0274"
        strsql = strsql & ",tb1.H0284 as tb1_H0284"
        strsql = strsql & ",tb1.H0291 as tb1_H0291"
        strsql = strsql & ",tb1.H0301 as tb1_H0301"
        strsql = strsql & ",tb1.H0311 as tb1_H0311"
        strsql = strsql & ",tb1.H0321 as tb1_H0321"
        strsql = strsql & ",tb1.H0292 as tb1_H0292"
        strsql = strsql & ",tb1.H0293 as tb1_H0293"
        strsql = strsql & ",tb1.H0313 as tb1_H0313"
        strsql = strsql & ",tb1.H0314 as tb1_H0314"
        strsql = strsql & ",tb1.H0331 as tb1_H0331"
        strsql = strsql & ",tb1.H0341 as tb1_H0341"
        strsql = strsql & ",tb1.H0351 as tb1_H0351"
        strsql = strsql & ",tb1.H0332 as tb1_H0332"
        strsql = strsql & ",tb1.H0342 as tb1_H0342"
        strsql = strsql & ",tb1.H0352 as tb1_H0352"
        strsql = strsql & ",tb1.H0333 as tb1_H0333"
        strsql = strsql & ",tb1.H0343 as tb1_H0343"
        strsql = strsql & ",tb1.H0353 as tb1_H0353"
        strsql = strsql & ",tb1.H0334 as tb1_H0334"
        strsql = strsql & ",tb1.H0344 as tb1_H0344"
        strsql = strsql & ",tb1.H0354 as tb1_H0354"
        strsql = strsql & ",tb1.H0372 as tb1_H0372"
        strsql = strsql & ",tb1.H0382 as tb1_H0382"

        '和暦（t-2年度）
        strsql = strsql & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"

        '和暦（t-1年度）
        strsql = strsql & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        '和暦（t年度）
        strsql = strsql & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        '和暦（t+1年度）
        strsql = strsql & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strsql = strsql & ", hm1.TNM as hm1_TNM"
        strsql = strsql & ", hm1.HNM as hm1_HNM"
        strsql = strsql & ", tm1.TNM as tm1_TNM"
        ' Uses the old insurer code when it is positive, otherwise the current one, zero-padded to
        ' three digits; oldhcd 0 with hcd 45 gives "045".
        strsql = strsql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strsql = strsql & ", jm1.印刷F as jm1_印刷F"
        strsql = strsql & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strsql = strsql & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strsql = strsql & ", gm1.GENGO as gm1_GENGO"
        strsql = strsql & ", gm1.SDATE as gm1_SDATE"
        strsql = strsql & ", gm2.GENGO as gm2_GENGO"
        strsql = strsql & ", gm2.SDATE as gm2_SDATE"
        strsql = strsql & ", gm3.GENGO as gm3_GENGO"
        strsql = strsql & ", gm3.SDATE as gm3_SDATE"
        ' In VB, And binds tighter than Or, so the three-month offset applies to insurer 0,
        ' insurer 999 or any insurer from 1 to 299, and every other insurer gets two months. For
        ' example, gﾈﾝｹﾞﾂ 2020-06-01 with insurer 350 gives 2020-04-01.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is inlined using the default Date-to-String conversion, so its text follows the
        ' server culture.
        strsql = strsql & ",'" & stuki & "' as stuki"

        strsql = strsql & " from HENY072 as tb1"

        strsql = strsql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql = strsql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' are joined.
        strsql = strsql & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' gﾈﾝﾄﾞ is compared with a string literal through implicit conversion. Only when the
        ' fiscal year equals 2019-01-01 is the era looked up five months later, on 2019-06-01;
        ' otherwise the year's own date is used.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strsql = strsql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strsql = strsql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each GENGO join finds the era whose SDATE..EDATE range contains the date. The yyyyMMdd
        ' strings compare in the same order as the dates they encode.
        strsql = strsql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsql = strsql & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is matched against gﾈﾝﾄﾞ in its default string form.
        strsql = strsql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        strsql = strsql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' When gikbn1 is 0, only the selected insurer's rows match. When gikbn1 is 1, every
        ' insurer whose master SEL is 1 matches. Any other gikbn1 value matches nothing.
        strsql = strsql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "

        strsql = strsql & " and   " & gikbn1.ToString & " = 0) or ("
        ' This scalar subquery must yield at most one master row per TCD and HCD, or the database
        ' rejects the query.
        strsql = strsql & " (select SEL from 保険者マスタ where "
        strsql = strsql & " TCD = tb1.TCD "
        strsql = strsql & " and  HCD = tb1.HCD) "
        strsql = strsql & " = 1 "
        strsql = strsql & " and   " & gikbn1.ToString & "= 1))"
        ' The HCD range applies to both branches. Selecting insurer 120 with gikbn1 0 therefore
        ' returns no rows, and the report renders empty.
        strsql = strsql & " and  tb1.HCD between 300 and 887"
        ' The report lists rows in insurer-code order.
        strsql = strsql & " ORDER BY tb1.hcd "
        strsql = strsql & ";"

        Return strsql
    End Function

    ''' <summary>
    ''' Shows a two-line browser alert. JavaScriptStringEncode escapes quotes and backslashes so
    ''' each message stays inside the single-quoted literal.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim strMsg As String
        strMsg = "<script language=javascript>"
        strMsg = strMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strMsg = strMsg & "</script>"
        Response.Write(strMsg)
    End Sub
End Class
