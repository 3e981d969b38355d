' Serves a PDF report of HENY01 rows for insurer numbers 1 to 299 in one prefecture and fiscal
' year. Page_Load copies the session parameter structure into the page fields, then Sql_Select_Set
' builds a SELECT from those fields. Page_Load runs the query on the "kokuho" connection and binds
' the first result table to the H01印1.rdlc local report as data source "DataSet1". The rendered
' bytes are written as the whole response, and Response.End closes it; other errors go to JMsgBox,
' which writes a script alert. The fields must be filled from the session before Sql_Select_Set
' runs, because the query text is built from them.
Imports Microsoft.Reporting.WebForms
Imports System.Web

Public Class H01印1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Per-request copies of the session parameters; Page_Load fills each one before any query text
    ''' is built.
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
    ''' Fiscal year, processing month, prefecture number, insurer number and division, zero-padded
    ''' to fixed widths so each part keeps its position; fiscal year 2019, month March 2020,
    ''' prefecture 13, insurer 5 and division 1 give "2019" "202003" "13" "005" "01".
    ''' </summary>
    Dim gchkkey As String       'ﾁｪｯｸｷｰ
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon                                 '共通クラス
    ''' <summary>
    ''' Replaced in Page_Load by the structure stored under the session key "Param".
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct                    '引数（構造体）定義

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '   Sessionにセットした引数を取り出します。無い場合は、ログイン画面へ戻ります。
        If Session("Param") Is Nothing Then
            ' Redirect with only a URL ends the response, so a missing session stops the request
            ' here and nothing below runs.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)    '引数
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

        'チェック用キー
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical folder of the application root; the .rdlc layout file is looked up directly
        ' inside it.
        Dim MapPathryaku As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        'OracleDBI呼出用
        Dim dbif As New OdbcDbIf
        Dim DS As New DataSet("DataSet1")
        Dim RDS As New ReportDataSource

        Dim sql As String
        '****************************************************************************************************************************
        '特記    : SQL文作成
        '****************************************************************************************************************************
        sql = Sql_Select_Set()

        Try
            '**************************************************************
            ' SELECT文を実行してDataSetへデータを取得
            '**************************************************************
            dbif.Connect("kokuho")
            ' ExecuteSql3 returns the result as a DataSet; only its first table is handed to the
            ' report.
            DS = dbif.ExecuteSql3(sql, -1)

            '**************************************************************
            ' 帳票へデータセットを設定
            '**************************************************************
            'レポートのレイアウト定義ファイルパス
            ReportViewer1.Reset()
            ' Reset clears any earlier report definition and data sources, so only the source
            ' added below is bound.
            ReportViewer1.LocalReport.ReportPath = MapPathryaku + "H01印1.rdlc"

            'レポートに渡すデータセットをDataSet1にする
            RDS.Name = "DataSet1"
            'データセットのテーブル1番目を設定 
            RDS.Value = DS.Tables(0)
            'RDSをレポートに渡す
            ReportViewer1.LocalReport.DataSources.Add(RDS)

            'レポートデータ出力
            Dim renderBytes As Byte()
            ' Renders in memory; the source name "DataSet1" must match the dataset name inside the
            ' .rdlc, or the report cannot find its rows.
            renderBytes = ReportViewer1.LocalReport.Render("PDF", Nothing)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(renderBytes)
            ' Response.End stops the page by raising ThreadAbortException. The first Catch below
            ' absorbs it, so it does not reach the general handler, which would append an alert
            ' script to the PDF bytes.
            Response.End()

            'データセット開放
            DS.Dispose()

            RDS = Nothing

        Catch exThread As System.Threading.ThreadAbortException
            'ダウンロード時なぜかエラー出るので　何もしない

        Catch ex As Exception
            ' Other failures, such as a connection or SQL error, reach the browser as an alert
            ' carrying the method name and the exception message.
            JMsgBox("Page_Load", ex.Message)

        Finally
            'DBディスコネクト
            dbif.Disconnect()

        End Try
    End Sub
    ''' <summary>
    ''' Builds the whole query by concatenation, writing the session values in as literals; the
    ''' column aliases are the field names the report layout reads.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        '****************************************************************************************************************************
        '処理内容：SQLを作成する
        '--------------------------------------------------------------------------------
        '戻り値  ：SQL文
        '****************************************************************************************************************************
        Dim strSQL As String
        '    ------------<<   1.SQLメインメッセージセット  >>------------
        strSQL = ""
        strSQL = "select "
        '集計表0 Ah01_1_SHUKEI_TMP作成用
        strSQL = strSQL & " tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL & ",tb1.H0066 as tb1_H0066"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL & ",tb1.H0094 as tb1_H0094"
        strSQL = strSQL & ",tb1.H0095 as tb1_H0095"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL & ",tb1.H0124 as tb1_H0124"
        strSQL = strSQL & ",tb1.H0125 as tb1_H0125"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL & ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL & ",tb1.H0309 as tb1_H0309"
        ' Correlated lookup of the DIV value for the same prefecture and insurer in 保険者マスタ.
        strSQL = strSQL & ",(select DIV from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as DIV"

        ' Four constant columns hold the GetWareki text for two years before, one year before, the
        ' fiscal year itself and one year after, with every space removed.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        ' Shows oldhcd when it is positive, otherwise hcd, as three digits: oldhcd 7 gives "007",
        ' and oldhcd 0 with hcd 12 gives "012".
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the test reads (1 to 299) or 0 or 999. Those insurer
        ' numbers take gﾈﾝｹﾞﾂ minus three months and all others minus two. With gﾈﾝｹﾞﾂ 1 March
        ' 2020, insurer 5 gives 1 December 2019 and insurer 400 gives 1 January 2020.
        Dim stuki As DateTime = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Uses the default DateTime-to-string conversion, so this column's format follows the
        ' current culture, unlike the yyyyMMdd texts in the joins.
        strSQL = strSQL & ",'" & stuki & "' as stuki"

        strSQL = strSQL & " from HENY01 as tb1"

        ' Left joins keep every HENY01 row, and master, status and era columns come back null when
        ' nothing matches; 状況F is matched only on its rows with DIV 'H'.
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Each era join matches on date alone by comparing yyyyMMdd texts: gm1 for the fiscal
        ' year, gm2 for the processing month and gm3 for stuki.
        strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        '        ---<<ＳＥＬECT文作成>>---
        '            総括表'
        strSQL = strSQL &
            "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'" &
                " " & " and " &
                " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " &
            " " & " (" & "(tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " &
            " " & gikbn1.ToString & " " & " = 0" & ")" & " or " & "(" &
            " " & "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)" & " = 1" & " and " &
            " " & gikbn1.ToString & " " & "= 1" & ")" & ")" &
            " " & " and " &
            " tb1.HCD between 001 and 299"

        ' The WHERE above keeps the fiscal year and prefecture. It then keeps the single insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ when gikbn1 is 0, or every insurer whose SEL in 保険者マスタ is 1 when gikbn1 is
        ' 1; any other gikbn1 matches nothing. The range limits HCD to 1–299, so gikbn1 0 with
        ' insurer 400 returns an empty table.
        strSQL = strSQL & " ORDER BY tb1.hcd "
        strSQL = strSQL & ";"

        Return strSQL
    End Function
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        Dim JWindow As String
        JWindow = "<script language=javascript>"
        ' Both texts pass through JavaScriptStringEncode, so quotes or line breaks in an exception
        ' message cannot end the JavaScript string early; the \n escape splits the alert into two
        ' lines.
        JWindow = JWindow & "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        JWindow = JWindow & "<" & "/script>"
        Response.Write(JWindow)
    End Sub
End Class
