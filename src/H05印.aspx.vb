' Serves a PDF report for the prefecture, insurer, fiscal year and month held in the session.
' Page_Load copies the login parameters out of Session("Param"), and Sql_Select_Set builds one
' query from them. The query reads HENY06 and left-joins the insurer, prefecture, status and era
' master rows to it. It also adds era-name strings and a start month, computed here, as literal
' columns. The rows feed the local report H05印.rdlc, which is rendered to PDF and written straight
' into the response; on other errors JMsgBox writes a browser alert instead.
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms
Public Class H05印
    Inherits System.Web.UI.Page
    '全ログイン画面から引き継がれる変数
    Dim guserid As String                   'ユーザーＩＤ
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer       '都道府県コード
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer           '保険者
    Dim gﾈﾝｹﾞﾂ As Date                      '年月
    Dim gﾈﾝﾄﾞ As Date                       '年度
    Dim gdiv As Integer
    Dim gmenu As String
    ''' <summary>
    ''' gikbn1 chooses which insurers the query selects: 0 means only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 means every
    ''' insurer flagged SEL = 1 in 保険者マスタ for the prefecture.
    ''' </summary>
    Dim gikbn1, gikbn2, gikbn3 As Integer
    Dim gskbn1, gskbn2, gskbn3 As String
    Dim gchkkey As String
    Dim gupdchk(8) As String
    ''' <summary>
    ''' cm supplies GetWareki, which turns the fiscal-year dates into the era-name strings embedded
    ''' in the query.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct
    ''' <summary>
    ''' A ClsCommon.Param_Struct must be in Session("Param"); without one the request is redirected
    ''' to the login page with mode=timeout.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ログインチェック
        If Session("Param") Is Nothing Then
            'ログイン後にuser・pwを取得するため継承されない
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        '全ログイン画面から引き継がれる変数
        guserid = pm.guserid            'ユーザーＩＤ
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ          '都道府県コード
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ                '保険者
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                          '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                              '年度
        gdiv = pm.gdiv
        gmenu = pm.gmenu

        gikbn1 = pm.gikbn1     '1:全   0:単一
        gikbn2 = pm.gikbn2     '0:入力　1：集計
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1     '0:共通　1:個別
        gskbn2 = pm.gskbn2     '0:共通　1:個別
        gskbn3 = pm.gskbn3
        ' The key concatenates fixed-width pieces; for example year 2019, month 2019/05,
        ' prefecture 1, insurer 301 and div 2 give "2019" & "201905" & "01" & "301" & "02" =
        ' "20192019050130102".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' The .rdlc report file is looked up directly under this application-root folder.
        Dim Path As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")    'アプリケーションルート絶対パスを取得
        Dim OdbcDbIf As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim dataSource As New ReportDataSource()

        'データベースから取得するデータのsql文の作成
        Dim sql As String = Sql_Select_Set()

        Try
            ' Connect is inside the Try so that the Finally block below closes the connection
            ' whether rendering succeeds or fails.
            OdbcDbIf.Connect("kokuho")
            ds = OdbcDbIf.ExecuteSql3(sql, -1)

            ' Reset clears any earlier report definition and data sources, so only the single
            ' DataSet1 source added below is attached.
            Me.ReportViewer1.Reset()
            Me.ReportViewer1.LocalReport.ReportPath = Path & "H05印.rdlc"
            ' The name has to match the dataset name declared in H05印.rdlc, or the report cannot
            ' bind its fields.
            dataSource.Name = "DataSet1"
            ' Only the first table of the result is bound, and the query returns exactly one
            ' result set.
            dataSource.Value = ds.Tables(0)
            'データソースの追加
            Me.ReportViewer1.LocalReport.DataSources.Add(dataSource)

            'PDF化
            Dim bytes As Byte() = Me.ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, which the empty Catch below absorbs so
            ' that no alert is written after the PDF; the Finally block then disconnects.
            Response.End()


            'データベース切断
            OdbcDbIf.Disconnect()

            'データセットの破棄
            ds.Dispose()

            'データソースの破棄
            dataSource = Nothing

        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' The alert goes into the page output in place of the PDF, headed by the method name
            ' and followed by the exception text.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            OdbcDbIf.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the whole SELECT as one string, with the session values pasted in as literals rather
    ''' than parameters. It returns a single statement ending in a semicolon.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sql As String = ""
        sql = "select "
        ' Every HENY06 column is aliased with a tb1_ prefix; the report's fields refer to these
        ' aliases, so renaming one here breaks the matching report field.
        sql = sql & " tb1.H0188 as tb1_H0188"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.H001101 as tb1_H001101"
        sql = sql & ",tb1.H001102 as tb1_H001102"
        sql = sql & ",tb1.H001103 as tb1_H001103"
        sql = sql & ",tb1.H001104 as tb1_H001104"
        sql = sql & ",tb1.H001105 as tb1_H001105"
        sql = sql & ",tb1.H001106 as tb1_H001106"
        sql = sql & ",tb1.H001107 as tb1_H001107"
        sql = sql & ",tb1.H001108 as tb1_H001108"
        sql = sql & ",tb1.H001109 as tb1_H001109"
        sql = sql & ",tb1.H001110 as tb1_H001110"
        sql = sql & ",tb1.H001111 as tb1_H001111"
        sql = sql & ",tb1.H001112 as tb1_H001112"
        sql = sql & ",tb1.H001113 as tb1_H001113"
        sql = sql & ",tb1.H001114 as tb1_H001114"
        sql = sql & ",tb1.H001115 as tb1_H001115"
        sql = sql & ",tb1.H001116 as tb1_H001116"
        sql = sql & ",tb1.H001117 as tb1_H001117"
        sql = sql & ",tb1.H001201 as tb1_H001201"
        sql = sql & ",tb1.H001202 as tb1_H001202"
        sql = sql & ",tb1.H001203 as tb1_H001203"
        sql = sql & ",tb1.H001204 as tb1_H001204"
        sql = sql & ",tb1.H001205 as tb1_H001205"
        sql = sql & ",tb1.H001206 as tb1_H001206"
        sql = sql & ",tb1.H001207 as tb1_H001207"
        sql = sql & ",tb1.H001208 as tb1_H001208"
        sql = sql & ",tb1.H001209 as tb1_H001209"
        sql = sql & ",tb1.H001210 as tb1_H001210"
        sql = sql & ",tb1.H001211 as tb1_H001211"
        sql = sql & ",tb1.H001212 as tb1_H001212"
        sql = sql & ",tb1.H001213 as tb1_H001213"
        sql = sql & ",tb1.H001214 as tb1_H001214"
        sql = sql & ",tb1.H001215 as tb1_H001215"
        sql = sql & ",tb1.H001216 as tb1_H001216"
        sql = sql & ",tb1.H001217 as tb1_H001217"
        sql = sql & ",tb1.H001301 as tb1_H001301"
        sql = sql & ",tb1.H001302 as tb1_H001302"
        sql = sql & ",tb1.H001303 as tb1_H001303"
        sql = sql & ",tb1.H001304 as tb1_H001304"
        sql = sql & ",tb1.H001305 as tb1_H001305"
        sql = sql & ",tb1.H001306 as tb1_H001306"
        sql = sql & ",tb1.H001307 as tb1_H001307"
        sql = sql & ",tb1.H001308 as tb1_H001308"
        sql = sql & ",tb1.H001309 as tb1_H001309"
        sql = sql & ",tb1.H001310 as tb1_H001310"
        sql = sql & ",tb1.H001311 as tb1_H001311"
        sql = sql & ",tb1.H001312 as tb1_H001312"
        sql = sql & ",tb1.H001313 as tb1_H001313"
        sql = sql & ",tb1.H001314 as tb1_H001314"
        sql = sql & ",tb1.H001315 as tb1_H001315"
        sql = sql & ",tb1.H001316 as tb1_H001316"
        sql = sql & ",tb1.H001317 as tb1_H001317"
        sql = sql & ",tb1.H001401 as tb1_H001401"
        sql = sql & ",tb1.H001402 as tb1_H001402"
        sql = sql & ",tb1.H001403 as tb1_H001403"
        sql = sql & ",tb1.H001404 as tb1_H001404"
        sql = sql & ",tb1.H001405 as tb1_H001405"
        sql = sql & ",tb1.H001406 as tb1_H001406"
        sql = sql & ",tb1.H001407 as tb1_H001407"
        sql = sql & ",tb1.H001408 as tb1_H001408"
        sql = sql & ",tb1.H001409 as tb1_H001409"
        sql = sql & ",tb1.H001410 as tb1_H001410"
        sql = sql & ",tb1.H001411 as tb1_H001411"
        sql = sql & ",tb1.H001412 as tb1_H001412"
        sql = sql & ",tb1.H001413 as tb1_H001413"
        sql = sql & ",tb1.H001414 as tb1_H001414"
        sql = sql & ",tb1.H001415 as tb1_H001415"
        sql = sql & ",tb1.H001416 as tb1_H001416"
        sql = sql & ",tb1.H001417 as tb1_H001417"
        sql = sql & ",tb1.H001501 as tb1_H001501"
        sql = sql & ",tb1.H001502 as tb1_H001502"
        sql = sql & ",tb1.H001503 as tb1_H001503"
        sql = sql & ",tb1.H001504 as tb1_H001504"
        sql = sql & ",tb1.H001505 as tb1_H001505"
        sql = sql & ",tb1.H001506 as tb1_H001506"
        sql = sql & ",tb1.H001507 as tb1_H001507"
        sql = sql & ",tb1.H001508 as tb1_H001508"
        sql = sql & ",tb1.H001509 as tb1_H001509"
        sql = sql & ",tb1.H001510 as tb1_H001510"
        sql = sql & ",tb1.H001511 as tb1_H001511"
        sql = sql & ",tb1.H001512 as tb1_H001512"
        sql = sql & ",tb1.H001513 as tb1_H001513"
        sql = sql & ",tb1.H001514 as tb1_H001514"
        sql = sql & ",tb1.H001515 as tb1_H001515"
        sql = sql & ",tb1.H001516 as tb1_H001516"
        sql = sql & ",tb1.H001517 as tb1_H001517"
        sql = sql & ",tb1.H001601 as tb1_H001601"
        sql = sql & ",tb1.H001602 as tb1_H001602"
        sql = sql & ",tb1.H001603 as tb1_H001603"
        sql = sql & ",tb1.H001604 as tb1_H001604"
        sql = sql & ",tb1.H001605 as tb1_H001605"
        sql = sql & ",tb1.H001606 as tb1_H001606"
        sql = sql & ",tb1.H001607 as tb1_H001607"
        sql = sql & ",tb1.H001608 as tb1_H001608"
        sql = sql & ",tb1.H001609 as tb1_H001609"
        sql = sql & ",tb1.H001610 as tb1_H001610"
        sql = sql & ",tb1.H001611 as tb1_H001611"
        sql = sql & ",tb1.H001612 as tb1_H001612"
        sql = sql & ",tb1.H001613 as tb1_H001613"
        sql = sql & ",tb1.H001614 as tb1_H001614"
        sql = sql & ",tb1.H001615 as tb1_H001615"
        sql = sql & ",tb1.H001616 as tb1_H001616"
        sql = sql & ",tb1.H001617 as tb1_H001617"
        sql = sql & ",tb1.H001701 as tb1_H001701"
        sql = sql & ",tb1.H001702 as tb1_H001702"
        sql = sql & ",tb1.H001703 as tb1_H001703"
        sql = sql & ",tb1.H001704 as tb1_H001704"
        sql = sql & ",tb1.H001705 as tb1_H001705"
        sql = sql & ",tb1.H001706 as tb1_H001706"
        sql = sql & ",tb1.H001707 as tb1_H001707"
        sql = sql & ",tb1.H001708 as tb1_H001708"
        sql = sql & ",tb1.H001709 as tb1_H001709"
        sql = sql & ",tb1.H001710 as tb1_H001710"
        sql = sql & ",tb1.H001711 as tb1_H001711"
        sql = sql & ",tb1.H001712 as tb1_H001712"
        sql = sql & ",tb1.H001713 as tb1_H001713"
        sql = sql & ",tb1.H001714 as tb1_H001714"
        sql = sql & ",tb1.H001715 as tb1_H001715"
        sql = sql & ",tb1.H001716 as tb1_H001716"
        sql = sql & ",tb1.H001717 as tb1_H001717"
        sql = sql & ",tb1.H001801 as tb1_H001801"
        sql = sql & ",tb1.H001802 as tb1_H001802"
        sql = sql & ",tb1.H001803 as tb1_H001803"
        sql = sql & ",tb1.H001804 as tb1_H001804"
        sql = sql & ",tb1.H001805 as tb1_H001805"
        sql = sql & ",tb1.H001806 as tb1_H001806"
        sql = sql & ",tb1.H001807 as tb1_H001807"
        sql = sql & ",tb1.H001808 as tb1_H001808"
        sql = sql & ",tb1.H001809 as tb1_H001809"
        sql = sql & ",tb1.H001810 as tb1_H001810"
        sql = sql & ",tb1.H001811 as tb1_H001811"
        sql = sql & ",tb1.H001812 as tb1_H001812"
        sql = sql & ",tb1.H001813 as tb1_H001813"
        sql = sql & ",tb1.H001814 as tb1_H001814"
        sql = sql & ",tb1.H001815 as tb1_H001815"
        sql = sql & ",tb1.H001816 as tb1_H001816"
        sql = sql & ",tb1.H001817 as tb1_H001817"
        '和暦文字列　2年前
        sql = sql & ",'" & (cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        '和暦文字列　1年前
        sql = sql & ",'" & (cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        '和暦文字列
        sql = sql & ",'" & (cm.GetWareki(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        '和暦文字列　1年後
        sql = sql & ",'" & (cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        ' hm1 and tm1 are both left joins, so a missing insurer or prefecture master row yields
        ' null names but keeps the HENY06 row.
        sql = sql & ", hm1.TNM as hm1_TNM"          '県名称
        sql = sql & ", hm1.HNM as hm1_HNM"          '保険者名称
        sql = sql & ", tm1.TNM as tm1_TNM"          '都道府県名称
        ' Uses the old insurer code when it is positive and the current one otherwise, zero-padded
        ' to three digits; for example oldhcd 0 and hcd 5 give "005".
        sql = sql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"          '保険者コード（旧）なかったら新
        sql = sql & ", jm1.印刷F as jm1_印刷F"      '印刷F
        sql = sql & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"  'ﾁｪｯｸ日付
        ' The check time is returned as HH24:MI:SS text, so the report prints it without date
        ' formatting.
        sql = sql & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"          'ﾁｪｯｸ時間

        '2019/07/10 h31.05の改元対応
        sql = sql & ", gm1.GENGO as gm1_GENGO"     '元号
        ' gm1 is the era in force at the fiscal-year date (or the shifted date chosen in the join
        ' below).
        sql = sql & ", gm1.SDATE as gm1_SDATE"     '開始年月日
        '2019/07/10 h31.05の改元対応
        sql = sql & ", gm2.GENGO as gm2_GENGO"     '元号
        ' gm2 is the era in force at the processing month gﾈﾝｹﾞﾂ.
        sql = sql & ", gm2.SDATE as gm2_SDATE"     '開始年月日

        Dim st As Date
        ' And binds tighter than Or, so the test reads (1..299) Or 0 Or 999. With month
        ' 2019/05/01, insurer 100 gives st = 2019/02/01, while insurer 301 gives st = 2019/03/01.
        st = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        sql = sql & ", gm3.GENGO as gm3_GENGO"     '元号
        ' gm3 is the era in force at the start month st.
        sql = sql & ", gm3.SDATE as gm3_SDATE"     '開始年月日
        ' st is also returned as text in the default Date-to-string form, so the report can show
        ' the start month.
        sql = sql & ",'" & st & "' as stuki"

        sql = sql & " from HENY06 as tb1"
        sql = sql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql = sql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV = 'H' for the same year, prefecture and insurer are joined.
        sql = sql & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        'Ｈ31.05に改元されたので、マスター再作成必要
        '  gm3で、１年２か月後のデータでのチェックは無効
        '　gm2から抽出しないとΗ31年4月分の表示が正しく出ない
        '  それぞれの時点の元号を求める
        '  2019/07/10 h31.05の改元対応
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For fiscal year 2019/01/01 the era is looked up five months later, at "20190601";
            ' any other year uses its own date, for example "20200101".
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        '2019/07/10 h31.05の改元対応
        sql = sql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Each GENGO join picks the row whose SDATE..EDATE range contains the date, with both
        ' sides compared as yyyyMMdd strings.
        sql = sql & " left join GENGO as gm3 on gm3.SDATE <= '" & st.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & st.ToString("yyyyMMdd") & "'"

        ' Rows must match the fiscal year and prefecture, and either the single insurer (gikbn1 =
        ' 0) or SEL = 1 (gikbn1 = 1). The final range test always limits insurers to 300..887, so
        ' with gikbn1 = 0 an insurer code such as 100 returns no rows.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                  & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " _
                  & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
                  & " and   " & gikbn1.ToString() & " = 0)" _
                  & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " _
                  & " and   " & gikbn1.ToString() & "= 1)) " _
                  & " and  tb1.HCD between 300 and 887"
        ' Sorting by insurer code keeps the report's rows in code order when gikbn1 = 1 returns
        ' several insurers.
        sql = sql & " ORDER BY tb1.hcd "
        sql = sql & ";"

        Return sql
    End Function
    ''' <summary>
    ''' Writes an inline script that shows both texts in one alert, separated by a newline.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim sScript As String
        sScript = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks, so an exception message cannot
        ' end the string literal early.
        sScript = sScript & "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        sScript = sScript + "</script>"
        Response.Write(sScript)
    End Sub
End Class
