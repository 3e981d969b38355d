' Builds a PDF report for one fiscal year, prefecture and insurer and streams it straight to the
' browser. Page_Load copies the session parameter structure into the page fields, and
' Sql_Select_Set reads those fields to build one SELECT statement. Page_Load runs that statement
' over ODBC and binds the first result table to the local RDLC report as "DataSet1". It then
' renders the report to PDF bytes and ends the response. Any other exception is shown as a browser
' alert through JMsgBox.
Option Explicit On

Imports System.Data
Imports System.Data.Odbc
Imports System
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Web.UI.Page
Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms

Partial Public Class H0904印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These are per-request copies of the session parameters. Page_Load fills them before it calls
    ''' Sql_Select_Set, which reads the year, month, prefecture, insurer and gikbn1 values from
    ''' them.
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
    ''' Concatenates the year, year-month, two-digit prefecture, three-digit insurer and two-digit
    ''' division. For example, year 2020/04/01, month 2020/06/01, prefecture 1, insurer 5 and
    ''' division 3 give "2020" &amp; "202006" &amp; "01" &amp; "005" &amp; "03" =
    ''' "20202020060100503".
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String

    ' グローバルなクラス宣言
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Stays Nothing until Page_Load copies it out of Session("Param").
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = Nothing

    ''' <summary>
    ''' The order is fixed: session check, copy the fields, build the SQL, query, bind the report,
    ''' render the PDF, then write and end the response. The Finally block always disconnects and
    ''' disposes, even after an error or Response.End.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        '//セッション切れチェック
        If Session("Param") Is Nothing Then
            'セッションがない場合はタイムアウト
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            'ログインのaspxへ移行 
        Else
            '// セッションからパラメータ取得
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' When the session is missing, Response.Redirect(url) ends the response by raising
        ' ThreadAbortException, so these copies run only when pm was loaded.
        guserid = pm.guserid                                    'ログインしているID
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

        '排他チェックキー作成
        gchkkey = _
            gﾈﾝﾄﾞ.ToString("yyyy") & _
            gﾈﾝｹﾞﾂ.ToString("yyyyMM") & _
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & _
            gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & _
            gdiv.ToString("d2")

        '==================================================================
        '//宣言
        '==================================================================
        Dim PdfPath As String = Current.Server.MapPath(Request.ApplicationPath & "/")

        ' One wrapper instance serves both Connect in the Try block and Disconnect in Finally.
        Dim OdbcDbIf As New OdbcDbIf
        ' This empty DataSet is replaced by the query result. It is what Finally disposes when
        ' ExecuteSql3 throws before the assignment.
        Dim ds As New DataSet("DataSet1")
        Dim rptDataSource As New ReportDataSource()

        ' The SQL is built outside the Try block, so an exception raised while building it, for
        ' example from GetWareki, is not turned into an alert here.
        Dim sSQL As String = Sql_Select_Set()

        '接続情報 作成 
        Try

            ' Opens the connection registered under "kokuho". The query below runs on this
            ' connection.
            OdbcDbIf.Connect("kokuho")

            ' Only the first table of the returned DataSet is used by the report.
            ds = OdbcDbIf.ExecuteSql3(sSQL, -1)

            '_____________________________________________________
            ReportViewer1.Reset()
            ' The .rdlc file is looked up in the application root folder on disk, so it must be
            ' deployed beside the pages.
            ReportViewer1.LocalReport.ReportPath = PdfPath & "H0904印.rdlc"

            ' This name must equal the dataset name the RDLC file expects, or rendering fails for
            ' lack of data.
            rptDataSource.Name = "DataSet1"
            ' With zero matching rows, the report still renders, just with an empty table.
            rptDataSource.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rptDataSource)

            '/----------------------------------------------------------------------------------
            '/ 便覧 （主テーブル）の出力
            '/ Oracleテーブルから抜き出したデータセットをもとに 「PDF]に変換、
            '/ ブラウザに出力
            '/----------------------------------------------------------------------------------


            '  PDFオプション
            Dim bytesPDF As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            ' ブラウザへの出力
            Response.ContentType = "Application/pdf"
            ' The PDF bytes go into the body right after the content type is set, and nothing else
            ' is written on success.
            Response.BinaryWrite(bytesPDF)
            ' Response.End raises ThreadAbortException. The empty Catch below absorbs it so a
            ' normal finish is not reported as an error, and Finally still runs.
            Response.End()
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure, including connection, SQL or render errors, becomes a JavaScript
            ' alert written into the response instead of a PDF.
            Call JMsgBox("Page_Load", ex.Message)

            'Application Exit
            Exit Sub
        Finally
            '_____________________________________________________

            OdbcDbIf.Disconnect()
            ' Disposing here is safe in both paths because ds always refers to a DataSet, either
            ' the initial one or the result.
            ds.Dispose()
            'でたーテーブル解放 
            rptDataSource = Nothing
        End Try

    End Sub


    '============================================================================== >>
    '   PGID   :Sql_Select_Set
    '   機能   :SQL文生成
    '   備考   :
    '============================================================================== <<
    Private Function Sql_Select_Set() As String

        Sql_Select_Set = ""

        ' Each column gets an alias prefixed by its table alias. This keeps same-named columns
        ' apart in the DataTable, such as TNM from both hm1 and tm1.
        Sql_Select_Set = "select "
        Sql_Select_Set &= " tb1.NENDO as tb1_NENDO"             '年度　
        Sql_Select_Set &= ",tb1.TCD as tb1_TCD"                 '都道府県コード　
        Sql_Select_Set &= ",tb1.HCD as tb1_HCD"                 '保険者コード　
        Sql_Select_Set &= ",tb1.H0011 as tb1_H0011"             '保険者名　
        Sql_Select_Set &= ",tb1.H0012 as tb1_H0012"             '保険者郵便番号　
        Sql_Select_Set &= ",tb1.H0013 as tb1_H0013"             '保険者住所　
        Sql_Select_Set &= ",tb1.H0014 as tb1_H0014"             '保険者電話番号　
        Sql_Select_Set &= ",tb1.H0015 as tb1_H0015"             '異動（取消処理）　
        Sql_Select_Set &= ",tb1.H0016 as tb1_H0016"             '異動（変更処理）　
        Sql_Select_Set &= ",tb1.H0017 as tb1_H0017"             '異動（新規処理）　
        Sql_Select_Set &= ",tb1.H0018 as tb1_H0018"             '異動（履歴）　
        Sql_Select_Set &= ",tb1.H0021 as tb1_H0021"             '入力F情報（備考１）　
        Sql_Select_Set &= ",tb1.H0022 as tb1_H0022"             '入力F情報（備考２）　
        Sql_Select_Set &= ",tb1.H0023 as tb1_H0023"             '入力F情報（べんらん）　
        Sql_Select_Set &= ",tb1.H0024 as tb1_H0024"             '入力F情報（ヒヤリングメモ）　
        Sql_Select_Set &= ",tb1.H0025 as tb1_H0025"             '入力F情報（その他）　
        Sql_Select_Set &= ",tb1.H0026 as tb1_H0026"             '国保変更（Excel）　
        Sql_Select_Set &= ",tb1.H0027 as tb1_H0027"             '国保変更（Access）　
        Sql_Select_Set &= ",tb1.H0028 as tb1_H0028"             '入力F情報（録り）　
        Sql_Select_Set &= ",tb1.H0031 as tb1_H0031"             '1.被保険者数の実態　（～H16)
        Sql_Select_Set &= ",tb1.H0032 as tb1_H0032"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0033 as tb1_H0033"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0034 as tb1_H0034"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0035 as tb1_H0035"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0036 as tb1_H0036"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0037 as tb1_H0037"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0038 as tb1_H0038"             '1.被保険者数の実態　
        Sql_Select_Set &= ",tb1.H0041 as tb1_H0041"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0042 as tb1_H0042"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0043 as tb1_H0043"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0044 as tb1_H0044"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0045 as tb1_H0045"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0046 as tb1_H0046"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0047 as tb1_H0047"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0048 as tb1_H0048"             '2.被保険者数・保険者数の推移　
        Sql_Select_Set &= ",tb1.H0051 as tb1_H0051"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0052 as tb1_H0052"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0053 as tb1_H0053"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0054 as tb1_H0054"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0055 as tb1_H0055"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0056 as tb1_H0056"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0057 as tb1_H0057"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0058 as tb1_H0058"             '3.加入率　
        Sql_Select_Set &= ",tb1.H0061 as tb1_H0061"             '4.国民健康保険保険料徴収率(現年分)　
        Sql_Select_Set &= ",tb1.H0062 as tb1_H0062"             '4.国民健康保険保険料徴収率(現年分)　
        Sql_Select_Set &= ",tb1.H0071 as tb1_H0071"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0072 as tb1_H0072"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0073 as tb1_H0073"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0074 as tb1_H0074"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0075 as tb1_H0075"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0077 as tb1_H0077"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0078 as tb1_H0078"             '5.１世帯当たり保険料　
        Sql_Select_Set &= ",tb1.H0081 as tb1_H0081"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0082 as tb1_H0082"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0083 as tb1_H0083"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0084 as tb1_H0084"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0085 as tb1_H0085"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0087 as tb1_H0087"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0088 as tb1_H0088"             '6.一人当たり医療費　
        Sql_Select_Set &= ",tb1.H0091 as tb1_H0091"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0092 as tb1_H0092"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0093 as tb1_H0093"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0094 as tb1_H0094"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0095 as tb1_H0095"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0097 as tb1_H0097"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0098 as tb1_H0098"             '7.レセプト一件当たり医療費　
        Sql_Select_Set &= ",tb1.H0101 as tb1_H0101"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0102 as tb1_H0102"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0103 as tb1_H0103"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0104 as tb1_H0104"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0105 as tb1_H0105"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0107 as tb1_H0107"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0108 as tb1_H0108"             '8.前期高齢者交付金収支状況　
        Sql_Select_Set &= ",tb1.H0111 as tb1_H0111"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0112 as tb1_H0112"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0113 as tb1_H0113"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0114 as tb1_H0114"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0115 as tb1_H0115"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0117 as tb1_H0117"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0118 as tb1_H0118"             '9.共同事業拠出金　
        Sql_Select_Set &= ",tb1.H0121 as tb1_H0121"             '10.療養給付費負担金　
        Sql_Select_Set &= ",tb1.H0122 as tb1_H0122"             '10.療養給付費負担金　
        Sql_Select_Set &= ",tb1.H0131 as tb1_H0131"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0132 as tb1_H0132"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0133 as tb1_H0133"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0134 as tb1_H0134"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0135 as tb1_H0135"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0136 as tb1_H0136"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0137 as tb1_H0137"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0138 as tb1_H0138"             '11.引き続き保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0141 as tb1_H0141"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0142 as tb1_H0142"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0143 as tb1_H0143"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0144 as tb1_H0144"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0145 as tb1_H0145"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0146 as tb1_H0146"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0147 as tb1_H0147"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0148 as tb1_H0148"             '12.退職被保険者が負担する分　
        Sql_Select_Set &= ",tb1.H0151 as tb1_H0151"             '13.平成２０年度の療養給付費負担金　
        Sql_Select_Set &= ",tb1.H0152 as tb1_H0152"             '13.平成２０年度の療養給付費負担金　
        Sql_Select_Set &= ",tb1.H0161 as tb1_H0161"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0162 as tb1_H0162"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0163 as tb1_H0163"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0164 as tb1_H0164"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0165 as tb1_H0165"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0166 as tb1_H0166"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0167 as tb1_H0167"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0168 as tb1_H0168"             '14.後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0171 as tb1_H0171"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0172 as tb1_H0172"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0173 as tb1_H0173"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0174 as tb1_H0174"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0175 as tb1_H0175"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0176 as tb1_H0176"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0177 as tb1_H0177"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0178 as tb1_H0178"             '15.平成２０年度の後期高齢者支援金　
        Sql_Select_Set &= ",tb1.H0181 as tb1_H0181"             '16. 保険者努力支援制度に基づく災害等　
        Sql_Select_Set &= ",tb1.H0182 as tb1_H0182"             '16. 保険者努力支援制度に基づく災害等　
        Sql_Select_Set &= ",tb1.H0191 as tb1_H0191"             '17.保険者努力支援制度　
        Sql_Select_Set &= ",tb1.H0192 as tb1_H0192"             '17.保険者努力支援制度　
        Sql_Select_Set &= ",tb1.H0193 as tb1_H0193"             '17.保険者努力支援制度　
        Sql_Select_Set &= ",tb1.H0001 as tb1_H0001"             ' 汎用データ領域　

        ' Adds era-year labels as constant string columns for the year two before, one before, the
        ' year itself and one after gﾈﾝﾄﾞ. Spaces are stripped from the GetWareki result, and the
        ' same values repeat on every row.
        Sql_Select_Set &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        Sql_Select_Set &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        Sql_Select_Set &= ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        Sql_Select_Set &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        Sql_Select_Set &= ", hm1.TNM as hm1_TNM"                '都道府県　 name
        Sql_Select_Set &= ", hm1.HNM as hm1_HNM"                '保険者名　
        Sql_Select_Set &= ", tm1.TNM as tm1_TNM"                '都道府県名　
        ' Shows the old insurer code when one exists (oldhcd > 0), otherwise the current code,
        ' always as three digits. For example, oldhcd 5 gives '005', and oldhcd 0 with hcd 412
        ' gives '412'.
        Sql_Select_Set &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        Sql_Select_Set &= ", jm1.印刷F as jm1_印刷F"            '印刷F　
        Sql_Select_Set &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"        'チェック日付　
        Sql_Select_Set &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"    'チェック時間　

        Sql_Select_Set &= ", gm1.GENGO as gm1_GENGO"            '年度 元号　
        Sql_Select_Set &= ", gm1.SDATE as gm1_SDATE"            '年度 開始年月日　
        Sql_Select_Set &= ", gm2.GENGO as gm2_GENGO"            '提出年月 元号　
        Sql_Select_Set &= ", gm2.SDATE as gm2_SDATE"            '提出年月 開始年月日　

        Sql_Select_Set &= ", gm3.GENGO as gm3_GENGO"            '提出年月 元号　
        Sql_Select_Set &= ", gm3.SDATE as gm3_SDATE"            '提出年月 開始年月日　

        ' And binds tighter than Or, so the test reads (1..299) or 0 or 999. With month
        ' 2020/06/01, insurer 150 gives 2020/03/01 (three months back), while insurer 350 gives
        ' 2020/04/01 (two months back).
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is inserted through the default Date-to-String conversion, so its text depends on
        ' the server culture, unlike the yyyyMMdd form used for gm3.
        Sql_Select_Set &= ",'" & stuki & "' as stuki"

        ' Every join is a LEFT JOIN, so a tb1 row survives a missing master, status or era row,
        ' with NULLs in those columns.
        Sql_Select_Set &= " from HENY10114 as tb1"
        Sql_Select_Set &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"						'保険者マスタ
        Sql_Select_Set &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"													'都道府県マスタ
        ' Only status rows with DIV 'H' for the same year, prefecture and insurer are attached.
        Sql_Select_Set &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '年度
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For the year value 2019/01/01 only, the era lookup date moves five months ahead to
            ' 20190601, so gm1 matches the era row covering that date rather than January.
            Sql_Select_Set &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' The era rows are matched by comparing yyyyMMdd strings against SDATE and EDATE. gm2
            ' uses the target month and gm3 uses stuki in the same way.
            Sql_Select_Set &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        '集計日
        Sql_Select_Set &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        '提出日
        Sql_Select_Set &= " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' gikbn1 is pasted in as a literal. With 0 the test becomes "0 = 0", selecting only the
        ' requested insurer code. With 1 it selects every insurer whose master SEL is 1. Either
        ' way, HCD must lie between 300 and 887, so with gikbn1 = 0 and insurer 150 no row
        ' matches.
        Sql_Select_Set &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
                                "  and  " & _
                                "tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "" & _
                                "  and  " & _
                               "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "" & _
                               "  and  " & _
                               " " & (gikbn1.ToString) & " = 0) or ( " & _
                               "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and  " & _
                               " " & (gikbn1.ToString) & "= 1))  and  tb1.HCD between 300 and 887"

        ' Sorting by insurer code matters when gikbn1 = 1 returns several insurers, one per report
        ' row.
        Sql_Select_Set &= " ORDER BY tb1.hcd "

        '※基本的には、区分(g_ikbn)が”0”のケースでの出力 
        '       =ただし、保険者マスタ.削除FLG='1'(異動=削除)が付されている場合には 
        '       =区分(g_ikbn)が"1”　で出力 

        Sql_Select_Set &= ";"

    End Function

    ''' <summary>
    ''' Both messages are encoded for a JavaScript string literal and joined with \n, so the alert
    ''' shows the location name on the first line and the exception text on the second.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim sScript As String = "<script language=javascript>"
        sScript &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        sScript &= "</script>"
        Response.Write(sScript)
    End Sub

End Class
