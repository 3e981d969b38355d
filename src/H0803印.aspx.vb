' Streams a PDF report built from one SQL query. Page_Load first reloads the user's selection
' (fiscal year, treatment month, prefecture, insurer, report class and option flags) from the
' session Param_Struct into page fields. Sql_Select_Set uses those fields to build the query. The
' query reads HENY0913 rows and joins insurer, prefecture, status and era-master data. The rows
' feed the local RDLC report, which is rendered and written straight to the response as PDF. Any
' other error is reported to the browser through JMsgBox as a script alert.
Imports Microsoft.Reporting.WebForms
Imports System.Web

Partial Public Class H0803印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields are refilled from the session Param_Struct on every load, so Sql_Select_Set
    ''' must run after Page_Load has copied them.
    ''' </summary>
    Dim guserid As String                               'ﾕｰｻﾞｰID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                       '都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                          '保険者番号
    Dim gﾈﾝｹﾞﾂ As Date                                  '診療年月
    Dim gﾈﾝﾄﾞ As Date                                   '年度
    Dim gdiv As Integer                                 '帳票区分   
    Dim gmenu As String
    '画面判定 独自集計用
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String

    Dim gchkkey As String                               'チェックキー


    'Field数
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Only used for GetWareki when adding the literal year columns to the query.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Replaced by the session copy in Page_Load; this initial instance only matters if the session
    ''' check is bypassed.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        'ｾｯｼｮﾝが無効ならログインへ戻る
        If Session("Param") Is Nothing Then
            ' Redirect ends the request, so the field copies below run only when a Param_Struct is
            ' present.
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

        ' Fixed-width key: year of the fiscal year, year and month of the treatment month,
        ' prefecture as 2 digits, insurer as 3, report class as 2; e.g. 2019, 2019/06, 13, 5, 1
        ' gives "20192019061300501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'ﾚﾎﾟｰﾄ呼出
        Dim serverPath As String = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        ' The connection is opened inside the Try so that the Finally always disconnects,
        ' including when Response.End aborts the thread.
        Dim odbc As New OdbcDbIf             'DB接続用クラスのｲﾝｽﾀﾝｽ
        Dim ds As New DataSet("DataSet1")
        Dim rptDs As New ReportDataSource

        Dim strSQL As String                'SQL文保管用

        ' The SQL is built before the Try, so an error here reaches the caller instead of the
        ' alert handler.
        strSQL = Sql_Select_Set()

        Try
            odbc.Connect("kokuho")
            ' All rows come back in the first table of the DataSet, and that table is bound to the
            ' report below.
            ds = odbc.ExecuteSql3(strSQL, -1)

            '''''帳票LOAD時'20121102'''''
            ReportViewer1.Reset()

            ' レポートファイルを設定
            ReportViewer1.LocalReport.ReportPath = serverPath & "H0803印.rdlc"
            'DataSet設定
            rptDs.Name = "DataSet1"
            ' The data source name must match the dataset name defined in H0803印.rdlc, or the
            ' report finds no data.
            rptDs.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rptDs)

            ' Null arguments render with default device info; the whole PDF is returned as one
            ' byte array.
            Dim bytResult As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytResult)
            ' Response.End ends the request by raising ThreadAbortException, which the empty catch
            ' swallows so it doesn't show as an error alert.
            Response.End()

            ds.Dispose()
            rptDs = Nothing
            Exit Sub

        Catch ex As System.Threading.ThreadAbortException
            '20121102 ResponseのThreadAbortExceptionをcatchしない
        Catch ex As Exception
            ' Writes an alert script into the page with the procedure name and the exception text.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            ' Runs on success, on error and on the thread abort from Response.End.
            odbc.Disconnect()
        End Try
        Exit Sub
    End Sub

    '=====================================================================================
    ' Procudure 名 ： Sql_Select_Set
    ' 機能         ： 対象データ取得用SQL文作成
    ' 返り値       ： SQL文
    '=====================================================================================
    Private Function Sql_Select_Set() As String

        ' Returns one SELECT statement with all filter values inlined as literals; columns are
        ' aliased with a table prefix (tb1_, hm1_ …) for the report fields.
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0012 as tb1_H0012"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0014 as tb1_H0014"
        strSQL &= ",tb1.H0015 as tb1_H0015"
        strSQL &= ",tb1.H0016 as tb1_H0016"
        strSQL &= ",tb1.H0017 as tb1_H0017"
        strSQL &= ",tb1.H0018 as tb1_H0018"
        strSQL &= ",tb1.H0021 as tb1_H0021"
        strSQL &= ",tb1.H0022 as tb1_H0022"
        strSQL &= ",tb1.H0023 as tb1_H0023"
        strSQL &= ",tb1.H0024 as tb1_H0024"
        strSQL &= ",tb1.H0025 as tb1_H0025"
        strSQL &= ",tb1.H0026 as tb1_H0026"
        strSQL &= ",tb1.H0027 as tb1_H0027"
        strSQL &= ",tb1.H0028 as tb1_H0028"
        strSQL &= ",tb1.H0031 as tb1_H0031"
        strSQL &= ",tb1.H0032 as tb1_H0032"
        strSQL &= ",tb1.H0033 as tb1_H0033"
        strSQL &= ",tb1.H0034 as tb1_H0034"
        strSQL &= ",tb1.H0035 as tb1_H0035"
        strSQL &= ",tb1.H0036 as tb1_H0036"
        strSQL &= ",tb1.H0037 as tb1_H0037"
        strSQL &= ",tb1.H0038 as tb1_H0038"
        strSQL &= ",tb1.H0041 as tb1_H0041"
        strSQL &= ",tb1.H0042 as tb1_H0042"
        strSQL &= ",tb1.H0043 as tb1_H0043"
        strSQL &= ",tb1.H0044 as tb1_H0044"
        strSQL &= ",tb1.H0045 as tb1_H0045"
        strSQL &= ",tb1.H0046 as tb1_H0046"
        strSQL &= ",tb1.H0047 as tb1_H0047"
        strSQL &= ",tb1.H0048 as tb1_H0048"
        strSQL &= ",tb1.H0051 as tb1_H0051"
        strSQL &= ",tb1.H0052 as tb1_H0052"
        strSQL &= ",tb1.H0053 as tb1_H0053"
        strSQL &= ",tb1.H0054 as tb1_H0054"
        strSQL &= ",tb1.H0055 as tb1_H0055"
        strSQL &= ",tb1.H0056 as tb1_H0056"
        strSQL &= ",tb1.H0057 as tb1_H0057"
        strSQL &= ",tb1.H0058 as tb1_H0058"
        strSQL &= ",tb1.H0061 as tb1_H0061"
        strSQL &= ",tb1.H0062 as tb1_H0062"
        strSQL &= ",tb1.H0071 as tb1_H0071"
        strSQL &= ",tb1.H0072 as tb1_H0072"
        strSQL &= ",tb1.H0073 as tb1_H0073"
        strSQL &= ",tb1.H0074 as tb1_H0074"
        strSQL &= ",tb1.H0075 as tb1_H0075"
        strSQL &= ",tb1.H0077 as tb1_H0077"
        strSQL &= ",tb1.H0078 as tb1_H0078"
        strSQL &= ",tb1.H0081 as tb1_H0081"
        strSQL &= ",tb1.H0082 as tb1_H0082"
        strSQL &= ",tb1.H0083 as tb1_H0083"
        strSQL &= ",tb1.H0084 as tb1_H0084"
        strSQL &= ",tb1.H0085 as tb1_H0085"
        strSQL &= ",tb1.H0087 as tb1_H0087"
        strSQL &= ",tb1.H0088 as tb1_H0088"
        strSQL &= ",tb1.H0091 as tb1_H0091"
        strSQL &= ",tb1.H0092 as tb1_H0092"
        strSQL &= ",tb1.H0093 as tb1_H0093"
        strSQL &= ",tb1.H0094 as tb1_H0094"
        strSQL &= ",tb1.H0095 as tb1_H0095"
        strSQL &= ",tb1.H0097 as tb1_H0097"
        strSQL &= ",tb1.H0098 as tb1_H0098"
        strSQL &= ",tb1.H0101 as tb1_H0101"
        strSQL &= ",tb1.H0102 as tb1_H0102"
        strSQL &= ",tb1.H0103 as tb1_H0103"
        strSQL &= ",tb1.H0104 as tb1_H0104"
        strSQL &= ",tb1.H0105 as tb1_H0105"
        strSQL &= ",tb1.H0107 as tb1_H0107"
        strSQL &= ",tb1.H0108 as tb1_H0108"
        strSQL &= ",tb1.H0111 as tb1_H0111"
        strSQL &= ",tb1.H0112 as tb1_H0112"
        strSQL &= ",tb1.H0113 as tb1_H0113"
        strSQL &= ",tb1.H0114 as tb1_H0114"
        strSQL &= ",tb1.H0115 as tb1_H0115"
        strSQL &= ",tb1.H0117 as tb1_H0117"
        strSQL &= ",tb1.H0118 as tb1_H0118"
        strSQL &= ",tb1.H0121 as tb1_H0121"
        strSQL &= ",tb1.H0122 as tb1_H0122"
        strSQL &= ",tb1.H0131 as tb1_H0131"
        strSQL &= ",tb1.H0132 as tb1_H0132"
        strSQL &= ",tb1.H0133 as tb1_H0133"
        strSQL &= ",tb1.H0134 as tb1_H0134"
        strSQL &= ",tb1.H0135 as tb1_H0135"
        strSQL &= ",tb1.H0136 as tb1_H0136"
        strSQL &= ",tb1.H0137 as tb1_H0137"
        strSQL &= ",tb1.H0138 as tb1_H0138"
        strSQL &= ",tb1.H0141 as tb1_H0141"
        strSQL &= ",tb1.H0142 as tb1_H0142"
        strSQL &= ",tb1.H0143 as tb1_H0143"
        strSQL &= ",tb1.H0144 as tb1_H0144"
        strSQL &= ",tb1.H0145 as tb1_H0145"
        strSQL &= ",tb1.H0146 as tb1_H0146"
        strSQL &= ",tb1.H0147 as tb1_H0147"
        strSQL &= ",tb1.H0148 as tb1_H0148"
        strSQL &= ",tb1.H0151 as tb1_H0151"
        strSQL &= ",tb1.H0152 as tb1_H0152"
        strSQL &= ",tb1.H0161 as tb1_H0161"
        strSQL &= ",tb1.H0162 as tb1_H0162"
        strSQL &= ",tb1.H0163 as tb1_H0163"
        strSQL &= ",tb1.H0164 as tb1_H0164"
        strSQL &= ",tb1.H0165 as tb1_H0165"
        strSQL &= ",tb1.H0166 as tb1_H0166"
        strSQL &= ",tb1.H0167 as tb1_H0167"
        strSQL &= ",tb1.H0168 as tb1_H0168"
        strSQL &= ",tb1.H0171 as tb1_H0171"
        strSQL &= ",tb1.H0172 as tb1_H0172"
        strSQL &= ",tb1.H0173 as tb1_H0173"
        strSQL &= ",tb1.H0174 as tb1_H0174"
        strSQL &= ",tb1.H0175 as tb1_H0175"
        strSQL &= ",tb1.H0176 as tb1_H0176"
        strSQL &= ",tb1.H0177 as tb1_H0177"
        strSQL &= ",tb1.H0178 as tb1_H0178"
        strSQL &= ",tb1.H0181 as tb1_H0181"
        strSQL &= ",tb1.H0182 as tb1_H0182"
        strSQL &= ",tb1.H0191 as tb1_H0191"
        strSQL &= ",tb1.H0192 as tb1_H0192"
        strSQL &= ",tb1.H0193 as tb1_H0193"
        strSQL &= ",tb1.H0001 as tb1_H0001"
        strSQL &= ",tb1.H0063 as tb1_H0063"
        strSQL &= ",tb1.H0123 as tb1_H0123"
        ' Four era-year labels, for two years before through one year after the fiscal year, are
        ' returned as constant columns with spaces stripped.
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        '20121102 ST
        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        '印刷用保険者番号
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' Print flag and check timestamp come from the status row; they are null when no row with
        ' DIV='H' matches.
        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 give the era name and start date for the fiscal year, the treatment
        ' month and the derived start month.
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"
        '元号のｽﾀｰﾄの年月を取得する
        Dim work_stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Insurer 0, 999 or 1–299 steps back 3 months from the treatment month, others 2; e.g.
        ' 2019/06 gives 2019/03 for insurer 100 and 2019/04 for insurer 300. The date is inlined
        ' using the current culture's default format.
        strSQL &= ",'" & work_stuki & "' as stuki"
        '介護保険者
        strSQL &= " from HENY0913 as tb1"

        '20121102 ED

        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Left joins keep each HENY0913 row even without master or status rows; the status join
        ' only matches rows where DIV is 'H'.
        strSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '年度扱いになってしまうことへの対応。一覧上では、システム全体を会計年度から診療年度に直しているので、全部2019に変更された。そのため、2019/04押しでも、システム上は2019年度であり、改元されたことにならない。総務であれば年度内で直せばいいのだけど、納品するものだから、それだと問題になってしまう。
        'もともとの仕組みがおかしい気がするが、今から直すとなると影響範囲がどこまでか調査や検証が必要なので、年度トップ（ユーザ指定の期間の月+-3とか+-2した際に前の年度などに移ってしまう対応）だけこのような対応をとることにした。
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For this fiscal year the era is looked up at five months past its start date rather
            ' than at the start date itself.
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each era join matches the row whose SDATE–EDATE range contains the date, compared as
        ' yyyyMMdd strings.
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & work_stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & work_stuki.ToString("yyyyMMdd") & "'"

        ' The Date is turned into text by implicit conversion, so the comparison depends on the
        ' culture's date format matching the stored NENDO.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 = 0 selects only the chosen insurer. gikbn1 = 1 selects every insurer whose
        ' master row has SEL = 1 and ignores the chosen one.
        strSQL &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        strSQL &= "  and   " & gikbn1.ToString & " = 0"
        strSQL &= ") or ( "
        strSQL &= "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        strSQL &= " and   " & gikbn1.ToString & "= 1))"
        ' 001 is a numeric literal, so this limits insurer codes to 1 through 887 inclusive.
        strSQL &= "  and  tb1.HCD between 001 and 887"
        ' Rows come back in insurer-code order, which the report shows as is.
        strSQL &= " ORDER BY tb1.hcd "
        strSQL &= ";"

        Return strSQL

    End Function

    '=====================================================================================
    ' Procudure 名 ： JMsgBox
    ' 機能         ： Alert表示処理
    ' 返り値       ： なし
    '=====================================================================================
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim strMSG As String = ""
        strMSG = "<script language=javascript>"
        ' Both parts are escaped for a JavaScript string so quotes in the message can't end the
        ' literal; the \n puts them on separate lines of the alert.
        strMSG &= "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strMSG &= "</script>"
        ' The script is written into the response body ahead of any page output.
        Response.Write(strMSG)
    End Sub

End Class
