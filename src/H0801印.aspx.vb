' Serves a PDF report for one insurer or, when gikbn1 is 1, for every insurer flagged SEL = 1 in
' 保険者マスタ. Page_Load first copies the session's Param_Struct into page fields, because
' Sql_Select_Set reads those fields to build its query. The query runs on the "kokuho" ODBC
' connection. The first result table is bound to H0801印.rdlc as data source "DataSet1" and
' rendered to PDF bytes, which are written straight to the response. Failures other than the
' request-ending abort come back as a JavaScript alert built by JMsgBox.
Imports Microsoft.Reporting.WebForms

Public Class H0801印
    Inherits System.Web.UI.Page

    '個人情報
    Dim guserid As String       'ﾕｰｻﾞｰID

    ''' <summary>
    ''' Refreshed from the session on every load; used as tb1.TCD in the where clause and as two
    ''' digits of gchkkey.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer '都道府県番号
    ''' <summary>
    ''' Matched against tb1.HCD when gikbn1 is 0, and tested in Sql_Select_Set to choose how far
    ''' back stuki goes.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer   '保険者番号
    ''' <summary>
    ''' Only year and month reach gchkkey, but the full yyyyMMdd form picks the gm2 era row and is
    ''' the base date for stuki.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date          '年月
    ''' <summary>
    ''' Only the year reaches gchkkey; the full date filters tb1.NENDO, drives the four era strings
    ''' and the gm1 era lookup.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date           '年度

    Dim gdiv As Integer         '帳票区分
    Dim gmenu As String         '画面遷移先

    ''' <summary>
    ''' Inlined into the where clause as a literal: 0 selects the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1
    ''' selects every HCD whose master SEL is 1, and any other value matches neither branch.
    ''' </summary>
    Dim gikbn1 As Integer      '医療機関の査定
    Dim gikbn2 As Integer      '追加点検の全受診者の取り込み
    Dim gikbn3 As Integer      '前期高齢の過誤

    Dim gskbn1 As String      ''予弾含む分を出力
    Dim gskbn2 As String      '月内完結分を出力
    Dim gskbn3 As String      'その他の調整分を出力

    Dim gchkkey As String       'チェック用のキー

    Dim gupdchk(8) As String    '更新時チェック

    ''' <summary>
    ''' Supplies GetWareki for the era-name literal columns in the query.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A missing session sends the user to login with mode=timeout; Response.Redirect ends the
        ' response by raising ThreadAbortException, so the lines below do not run in that case.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid                     'ﾕｰｻﾞｰID

        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ       '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ         '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                     '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                       '年度

        gdiv = pm.gdiv                         '帳票区分
        gmenu = pm.gmenu                        '終了時の戻り先

        gikbn1 = pm.gikbn1                          '医療機関の査定
        gikbn2 = pm.gikbn2                            '追加点検の全受診者の取り込み
        gikbn3 = pm.gikbn3                           '前期高齢の過誤
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Fixed-width concatenation, for example 年度 2019/01/01, 年月 2019/05/01, 都道府県 7, 保険者 12, div
        ' 3 gives "2019" & "201905" & "07" & "012" & "03" = "20192019050701203".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical path of the application root with a trailing separator; the RDLC file is
        ' expected directly in that folder.
        Dim sPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        '*** オブジェクト

        'Connectionオブジェクト設定 
        Dim cnw As New OdbcDbIf                     'DB接続class

        'データセットオブジェクト
        Dim dsw As New DataSet("DataSet1")          'データｾｯﾄ

        'rdlcデータソースオブジェクト
        Dim rdsd As New ReportDataSource            'ﾚﾎﾟｰﾄデータ

        Dim strsql As String                        'SQL文

        'SQL文作成
        strsql = Sql_Select_Set()

        ' The Connect call sits inside the Try so Finally disconnects whether the query, the
        ' render or the write fails.
        Try

            cnw.Connect("kokuho")

            dsw = cnw.ExecuteSql3(strsql)                       'SELECT実行()

            'ReportViewerクリア
            ReportViewer1.Reset()

            'レポートを指定します
            ReportViewer1.LocalReport.ReportPath = sPath & "H0801印.rdlc"

            'rdlcデータソース生成
            rdsd.Name = "DataSet1"
            ' Only the first table of the returned DataSet is bound, so the SELECT must produce
            ' its rows there; the name "DataSet1" must match the dataset name declared inside the
            ' RDLC.
            rdsd.Value = dsw.Tables(0)

            'rdlcデータソースにデータをセット
            ReportViewer1.LocalReport.DataSources.Add(rdsd)

            '出力形式を指定します
            Dim bytes() As Byte = ReportViewer1.LocalReport.Render("PDF")

            ' The PDF bytes replace the page output entirely; no page markup is sent after them
            ' because Response.End follows.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, which the empty first Catch absorbs so a
            ' normal finish never reaches the alert path; Finally still closes the connection.
            Response.End()

            dsw.Dispose()
            rdsd = Nothing

        Catch exT As System.Threading.ThreadAbortException

        Catch ex As Exception
            ' Any other failure is reported to the browser as an alert whose first line is
            ' "Page_Load" and second line the exception message.
            JMsgBox("Page_Load", ex.Message)
        Finally
            'DB切断
            cnw.Disconnect()
        End Try

    End Sub
    ''' <summary>
    ''' Returns one SELECT over HENY091 (tb1), one row per matching HCD sorted by hcd. Columns come
    ''' from tb1, the insurer, prefecture and status masters, and three GENGO era rows. It also adds
    ''' literal columns computed here: era names for 年度 minus two, minus one, itself and plus one,
    ''' with spaces stripped, plus stuki. It reads the page fields, so it is valid only after
    ''' Page_Load has filled them.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Sql_Select_Set = ""

        Sql_Select_Set = "select "

        '被保険者マスタより
        Sql_Select_Set += " tb1.NENDO as tb1_NENDO"           '年度
        ' TCD and HCD are the keys used to join 保険者マスタ and 状況F below, and HCD drives the sort and
        ' range filter.
        Sql_Select_Set += ",tb1.TCD as tb1_TCD"               '登録者コード
        Sql_Select_Set += ",tb1.HCD as tb1_HCD"               '施設コード
        ' Every tb1 column is aliased as tb1_ plus its name; the RDLC binds report fields by these
        ' alias names, so changing an alias means changing the report too.
        Sql_Select_Set += ",tb1.H0011 as tb1_H0011"             '国保-42-保険者名
        Sql_Select_Set += ",tb1.H0012 as tb1_H0012"             '国保-42-審査支払機関
        Sql_Select_Set += ",tb1.H0013 as tb1_H0013"             '国保-42-@保険者所在地
        Sql_Select_Set += ",tb1.H0019 as tb1_H0019"             '国保-42-　保険者番号
        Sql_Select_Set += ",tb1.H0014 as tb1_H0014"             '国保-42-@連絡責任者
        Sql_Select_Set += ",tb1.H0015 as tb1_H0015"             '国保-42-課係名
        Sql_Select_Set += ",tb1.H0016 as tb1_H0016"             '国保-42-@担当者名
        Sql_Select_Set += ",tb1.H0017 as tb1_H0017"             '国保-42-電話
        Sql_Select_Set += ",tb1.H0018 as tb1_H0018"             '国保-42-@FAX
        Sql_Select_Set += ",tb1.H0021 as tb1_H0021"             '国保-46-保険者名
        Sql_Select_Set += ",tb1.H0022 as tb1_H0022"             '国保-46-審査支払機関
        Sql_Select_Set += ",tb1.H0023 as tb1_H0023"             '国保-46-@保険者所在地
        Sql_Select_Set += ",tb1.H0029 as tb1_H0029"             '国保-46-　保険者番号
        Sql_Select_Set += ",tb1.H0024 as tb1_H0024"             '国保-46-@連絡責任者
        Sql_Select_Set += ",tb1.H0025 as tb1_H0025"             '国保-46-課係名
        Sql_Select_Set += ",tb1.H0026 as tb1_H0026"             '国保-46-@担当者名
        Sql_Select_Set += ",tb1.H0027 as tb1_H0027"             '国保-46-電話
        Sql_Select_Set += ",tb1.H0028 as tb1_H0028"             '国保-46-@FAX
        Sql_Select_Set += ",tb1.H0031 as tb1_H0031"             '国保-50-保険者名
        Sql_Select_Set += ",tb1.H0032 as tb1_H0032"             '国保-50-審査支払機関
        Sql_Select_Set += ",tb1.H0033 as tb1_H0033"             '国保-50-@保険者所在地
        Sql_Select_Set += ",tb1.H0039 as tb1_H0039"             '国保-50-　保険者番号
        Sql_Select_Set += ",tb1.H0034 as tb1_H0034"             '国保-50-@連絡責任者
        Sql_Select_Set += ",tb1.H0035 as tb1_H0035"             '国保-50-課係名
        Sql_Select_Set += ",tb1.H0036 as tb1_H0036"             '国保-50-@担当者名
        Sql_Select_Set += ",tb1.H0037 as tb1_H0037"             '国保-50-電話
        Sql_Select_Set += ",tb1.H0038 as tb1_H0038"             '国保-50-@FAX
        Sql_Select_Set += ",tb1.H0041 as tb1_H0041"             '国保-54-保険者名
        Sql_Select_Set += ",tb1.H0042 as tb1_H0042"             '国保-54-審査支払機関
        Sql_Select_Set += ",tb1.H0043 as tb1_H0043"             '国保-54-@保険者所在地
        Sql_Select_Set += ",tb1.H0049 as tb1_H0049"             '国保-54-　保険者番号
        Sql_Select_Set += ",tb1.H0044 as tb1_H0044"             '国保-54-@連絡責任者
        Sql_Select_Set += ",tb1.H0045 as tb1_H0045"             '国保-54-課係名
        Sql_Select_Set += ",tb1.H0046 as tb1_H0046"             '国保-54-@担当者名
        Sql_Select_Set += ",tb1.H0047 as tb1_H0047"             '国保-54-電話
        Sql_Select_Set += ",tb1.H0048 as tb1_H0048"             '国保-54-@FAX
        Sql_Select_Set += ",tb1.H0051 as tb1_H0051"             '国保-60-保険者名
        Sql_Select_Set += ",tb1.H0052 as tb1_H0052"             '国保-60-審査支払機関
        Sql_Select_Set += ",tb1.H0053 as tb1_H0053"             '国保-60-@保険者所在地
        Sql_Select_Set += ",tb1.H0059 as tb1_H0059"             '国保-60-　保険者番号
        Sql_Select_Set += ",tb1.H0054 as tb1_H0054"             '国保-60-@連絡責任者
        Sql_Select_Set += ",tb1.H0055 as tb1_H0055"             '国保-60-課係名
        Sql_Select_Set += ",tb1.H0056 as tb1_H0056"             '国保-60-@担当者名
        Sql_Select_Set += ",tb1.H0057 as tb1_H0057"             '国保-60-電話
        Sql_Select_Set += ",tb1.H0058 as tb1_H0058"             '国保-60-@FAX
        Sql_Select_Set += ",tb1.H0061 as tb1_H0061"             '国保-72-保険者名
        Sql_Select_Set += ",tb1.H0062 as tb1_H0062"             '国保-72-番号
        '
        Sql_Select_Set += ",tb1.H0071 as tb1_H0071"             '後期-42-保険者名
        Sql_Select_Set += ",tb1.H0072 as tb1_H0072"             '後期-42-審査支払機関
        Sql_Select_Set += ",tb1.H0073 as tb1_H0073"             '後期-42-@保険者所在地
        Sql_Select_Set += ",tb1.H0074 as tb1_H0074"             '後期-42-　保険者番号
        Sql_Select_Set += ",tb1.H0075 as tb1_H0075"             '後期-42-@連絡責任者
        Sql_Select_Set += ",tb1.H0077 as tb1_H0077"             '後期-42-課係名
        Sql_Select_Set += ",tb1.H0078 as tb1_H0078"             '後期-42-@担当者名
        Sql_Select_Set += ",tb1.H0081 as tb1_H0081"             '後期-42-電話
        Sql_Select_Set += ",tb1.H0082 as tb1_H0082"             '後期-42-@FAX
        Sql_Select_Set += ",tb1.H0083 as tb1_H0083"             '後期-46-保険者名
        Sql_Select_Set += ",tb1.H0084 as tb1_H0084"             '後期-46-審査支払機関
        Sql_Select_Set += ",tb1.H0085 as tb1_H0085"             '後期-46-@保険者所在地
        Sql_Select_Set += ",tb1.H0087 as tb1_H0087"             '後期-46-　保険者番号
        Sql_Select_Set += ",tb1.H0088 as tb1_H0088"             '後期-46-@連絡責任者
        Sql_Select_Set += ",tb1.H0091 as tb1_H0091"             '後期-46-課係名
        Sql_Select_Set += ",tb1.H0092 as tb1_H0092"             '後期-46-@担当者名
        Sql_Select_Set += ",tb1.H0093 as tb1_H0093"             '後期-46-電話
        Sql_Select_Set += ",tb1.H0094 as tb1_H0094"             '後期-46-@FAX
        Sql_Select_Set += ",tb1.H0095 as tb1_H0095"             '後期-50-保険者名
        Sql_Select_Set += ",tb1.H0097 as tb1_H0097"             '後期-50-審査支払機関
        Sql_Select_Set += ",tb1.H0098 as tb1_H0098"             '後期-50-@保険者所在地
        Sql_Select_Set += ",tb1.H0101 as tb1_H0101"             '後期-50-　保険者番号
        Sql_Select_Set += ",tb1.H0102 as tb1_H0102"             '後期-50-@連絡責任者
        Sql_Select_Set += ",tb1.H0103 as tb1_H0103"             '後期-50-課係名
        Sql_Select_Set += ",tb1.H0104 as tb1_H0104"             '後期-50-@担当者名
        Sql_Select_Set += ",tb1.H0105 as tb1_H0105"             '後期-50-電話
        Sql_Select_Set += ",tb1.H0107 as tb1_H0107"             '後期-50-@FAX
        Sql_Select_Set += ",tb1.H0108 as tb1_H0108"             '後期-54-保険者名
        Sql_Select_Set += ",tb1.H0111 as tb1_H0111"             '後期-54-審査支払機関
        Sql_Select_Set += ",tb1.H0112 as tb1_H0112"             '後期-54-@保険者所在地
        Sql_Select_Set += ",tb1.H0113 as tb1_H0113"             '後期-54-　保険者番号
        Sql_Select_Set += ",tb1.H0114 as tb1_H0114"             '後期-54-@連絡責任者
        Sql_Select_Set += ",tb1.H0115 as tb1_H0115"             '後期-54-課係名
        Sql_Select_Set += ",tb1.H0117 as tb1_H0117"             '後期-54-@担当者名
        Sql_Select_Set += ",tb1.H0118 as tb1_H0118"             '後期-54-電話
        Sql_Select_Set += ",tb1.H0121 as tb1_H0121"             '後期-54-@FAX
        Sql_Select_Set += ",tb1.H0122 as tb1_H0122"             '後期-54-　
        Sql_Select_Set += ",tb1.H0131 as tb1_H0131"             '後期-60-保険者名
        Sql_Select_Set += ",tb1.H0132 as tb1_H0132"             '後期-60-審査支払機関
        Sql_Select_Set += ",tb1.H0133 as tb1_H0133"             '後期-60-@保険者所在地
        Sql_Select_Set += ",tb1.H0139 as tb1_H0139"             '後期-60-　保険者番号
        Sql_Select_Set += ",tb1.H0134 as tb1_H0134"             '後期-60-@連絡責任者
        Sql_Select_Set += ",tb1.H0135 as tb1_H0135"             '後期-60-課係名
        Sql_Select_Set += ",tb1.H0136 as tb1_H0136"             '後期-60-@担当者名
        Sql_Select_Set += ",tb1.H0137 as tb1_H0137"             '後期-60-電話
        Sql_Select_Set += ",tb1.H0138 as tb1_H0138"             '後期-60-@FAX
        Sql_Select_Set += ",tb1.H0141 as tb1_H0141"             '後期-63-保険者名
        Sql_Select_Set += ",tb1.H0142 as tb1_H0142"             '後期-63-審査支払機関
        Sql_Select_Set += ",tb1.H0143 as tb1_H0143"             '後期-63-@保険者所在地
        Sql_Select_Set += ",tb1.H0149 as tb1_H0149"             '後期-63-　保険者番号
        Sql_Select_Set += ",tb1.H0144 as tb1_H0144"             '後期-63-@連絡責任者
        Sql_Select_Set += ",tb1.H0145 as tb1_H0145"             '後期-63-課係名
        Sql_Select_Set += ",tb1.H0146 as tb1_H0146"             '後期-63-@担当者名
        Sql_Select_Set += ",tb1.H0147 as tb1_H0147"             '後期-63-電話
        Sql_Select_Set += ",tb1.H0148 as tb1_H0148"             '後期-63-@FAX
        Sql_Select_Set += ",tb1.H0151 as tb1_H0151"             '後期-殿
        Sql_Select_Set += ",tb1.H0152 as tb1_H0152"             '後期-　
        '
        Sql_Select_Set += ",tb1.H0161 as tb1_H0161"             '総括-42-保険者名
        Sql_Select_Set += ",tb1.H0162 as tb1_H0162"             '総括-42-審査支払機関
        Sql_Select_Set += ",tb1.H0163 as tb1_H0163"             '総括-42-@保険者所在地
        Sql_Select_Set += ",tb1.H0164 as tb1_H0164"             '総括-42-　保険者番号
        Sql_Select_Set += ",tb1.H0165 as tb1_H0165"             '総括-42-@連絡責任者
        Sql_Select_Set += ",tb1.H0166 as tb1_H0166"             '総括-42-課係名
        Sql_Select_Set += ",tb1.H0167 as tb1_H0167"             '総括-42-@担当者名
        Sql_Select_Set += ",tb1.H0168 as tb1_H0168"             '総括-42-電話
        Sql_Select_Set += ",tb1.H0171 as tb1_H0171"             '総括-42-@FAX
        Sql_Select_Set += ",tb1.H0172 as tb1_H0172"             '総括-46-保険者名
        Sql_Select_Set += ",tb1.H0173 as tb1_H0173"             '総括-46-審査支払機関
        Sql_Select_Set += ",tb1.H0174 as tb1_H0174"             '総括-46-@保険者所在地
        Sql_Select_Set += ",tb1.H0175 as tb1_H0175"             '総括-46-　保険者番号
        Sql_Select_Set += ",tb1.H0176 as tb1_H0176"             '総括-46-@連絡責任者
        Sql_Select_Set += ",tb1.H0177 as tb1_H0177"             '総括-46-課係名
        Sql_Select_Set += ",tb1.H0178 as tb1_H0178"             '総括-46-@担当者名
        Sql_Select_Set += ",tb1.H0181 as tb1_H0181"             '総括-46-電話
        Sql_Select_Set += ",tb1.H0182 as tb1_H0182"             '総括-46-@FAX
        Sql_Select_Set += ",tb1.H0191 as tb1_H0191"             '総括-殿
        Sql_Select_Set += ",tb1.H0192 as tb1_H0192"             '総括-事業所在地
        Sql_Select_Set += ",tb1.H0193 as tb1_H0193"             '総括-事業所名
        ' These three columns come after the grouped blocks; position does not matter because the
        ' report reads columns by alias.
        Sql_Select_Set += ",tb1.H0001 as tb1_H0001"             '都道府県
        Sql_Select_Set += ",tb1.H0063 as tb1_H0063"             '後期-42-　保険者番号
        Sql_Select_Set += ",tb1.H0123 as tb1_H0123"             '後期-62-　

        '和暦取得
        Sql_Select_Set += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        '和暦取得
        Sql_Select_Set += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        '和暦取得
        Sql_Select_Set += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        '和暦取得
        Sql_Select_Set += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"

        '保険者マスタより
        Sql_Select_Set += ", hm1.TNM as hm1_TNM"           '登録者名
        Sql_Select_Set += ", hm1.HNM as hm1_HNM"           '施設名
        ' The prefecture master also has a TNM column, so it gets its own alias to avoid clashing
        ' with hm1_TNM.
        Sql_Select_Set += ", tm1.TNM as tm1_TNM"           '登録者名
        ' Prints oldhcd when it is positive, otherwise hcd, zero-padded to three digits by FM000;
        ' for example oldhcd 0 and hcd 5 gives "005".
        Sql_Select_Set += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"           '旧施設コード

        '状況Fより
        Sql_Select_Set += ", jm1.印刷F as jm1_印刷F"
        '状況Fより
        Sql_Select_Set += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        '状況Fより
        Sql_Select_Set += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 each come from a left join on GENGO, so a date that falls in no era's
        ' SDATE–EDATE range leaves these columns null instead of dropping the row.
        Sql_Select_Set += ", gm1.GENGO as gm1_GENGO"     '和暦開始日付(gengoﾏｽﾀ)
        Sql_Select_Set += ", gm1.SDATE as gm1_SDATE"     '和暦開始日付(gengoﾏｽﾀ)

        Sql_Select_Set += ", gm2.GENGO as gm2_GENGO"     '和暦開始日付(gengoﾏｽﾀ)
        Sql_Select_Set += ", gm2.SDATE as gm2_SDATE"     '和暦開始日付(gengoﾏｽﾀ)

        Sql_Select_Set += ", gm3.GENGO as gm3_GENGO"     '和暦開始日付(gengoﾏｽﾀ)
        Sql_Select_Set += ", gm3.SDATE as gm3_SDATE"     '和暦開始日付(gengoﾏｽﾀ)

        ' VB And binds tighter than Or, so the test is (1–299) or 0 or 999. For those HCD values
        ' stuki is three months before 年月, otherwise two; for example 年月 2020/06/01 with HCD 150
        ' gives 2020/03/01, and with HCD 300 gives 2020/04/01.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' The Date is turned into text by its default ToString, so the literal's format follows
        ' the server's current culture.
        Sql_Select_Set += ",'" & stuki & "' as stuki"


        Sql_Select_Set += " from HENY091 as tb1"

        '保険者マスタ結合
        Sql_Select_Set += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        '都道府県ﾏｽﾀ結合
        Sql_Select_Set += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '状況Fより
        Sql_Select_Set += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '平成31年のときだけ用意する
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' Here the era is looked up at five months after 年度, for example 2019/01/01 becomes
            ' 20190601; other years use the 年度 date itself.
            Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            '和暦用
            Sql_Select_Set += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        '和暦用
        Sql_Select_Set += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Uses stuki from above, so the stuki computation has to stay before this join; yyyyMMdd
        ' strings compare in date order, which is what makes the SDATE/EDATE range test work.
        Sql_Select_Set += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The HCD condition is two alternatives chosen by gikbn1's inlined value, for example "0 =
        ' 0" keeps only the named insurer. On top of either branch, rows are limited to HCD 1
        ' through 887.
        Sql_Select_Set += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " _
            & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and  " & " " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & " and  " & " " & gikbn1.ToString & "= 1)) " _
            & " and  tb1.HCD between 001 and 887"
        ' The sort gives the report a stable per-insurer order when gikbn1 selects several HCD
        ' rows.
        Sql_Select_Set += " ORDER BY tb1.hcd "
        Sql_Select_Set += ";"

    End Function

    ''' <summary>
    ''' Shows two message lines in a browser alert by writing a script block into the current
    ''' response.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        Dim strScript As String = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks in both parts so they stay inside
        ' the single-quoted literal, and the literal \n puts them on separate lines.
        strScript += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strScript += "<" & "/script>"

        ' Written into the response stream at the point of the call, before any page markup that
        ' renders later.
        Response.Write(strScript)

    End Sub

End Class
