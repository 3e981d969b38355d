' Serves a printable report as a PDF, built from one query over table HENY0914 and the master
' tables joined to it. Page_Load copies the session's parameter structure into the page fields
' first, because Sql_Select_Set reads those fields to build its SQL text. The query result is
' bound to a local RDLC report, rendered to PDF bytes and written straight to the response. Any
' other failure closes the connection and shows the message through JMsgBox as a browser alert.
Imports System.Data.Odbc
Imports jp.co.calbetor.common
Imports jp.co.calbetor.common.dao
Imports jp.co.calbetor.common.report
Imports System.Threading
Imports System.Web
Imports Microsoft.Reporting.WebForms

Partial Public Class H0804印
    Inherits System.Web.UI.Page


    'メニュー用変数
    Private guserid As String            'ユーザーID
    ''' <summary>
    ''' Filled from the session parameter structure on each request. Later steps use these fields to
    ''' build the key string and the SQL filters.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer     '都道府県番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer       '保険者番号
    Private gﾈﾝｹﾞﾂ As Date               '年
    Private gﾈﾝﾄﾞ As Date                '年度
    Private gdiv As Integer              '端末区分
    Private gmenu As String             'メニューNO
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String
    ''' <summary>
    ''' Holds nine elements, indexes 0 to 8.
    ''' </summary>
    Private gupdchk(8) As String
    ''' <summary>
    ''' Used here only for GetWareki, which supplies the era labels placed in the query.
    ''' </summary>
    Private cm As New ClsCommon


    'パラメーターの構造体
    Dim pm As New ClsCommon.Param_Struct
    ''' <summary>
    ''' Every step runs in the load event, so each request for the page returns a freshly rendered
    ''' PDF.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Response.Redirect with one argument ends the response by aborting the thread. A request
        ' with no session parameters therefore never reaches the query code below.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If

        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ                '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ                '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                '年度
        gdiv = pm.gdiv
        gmenu = pm.gmenu                                     'メニューNo
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Concatenates the formatted fields into one string. For example, 年度 2019/04/01, 年月
        ' 2019/10/01, prefecture 13, insurer 5 and terminal 1 give "2019" + "201910" + "13" +
        ' "005" + "01" = "20192019101300501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        Dim logdir As String
        ' This is the application root's physical path. The RDLC file is loaded from that folder.
        logdir = HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/").ToString
        'DbAccessクラス
        Dim hdb As New OdbcDbIf
        'データセット
        Dim rs As New DataSet("DataSet1")
        Dim rptds As New Microsoft.Reporting.WebForms.ReportDataSource
        Dim sqlStr As String

        '印刷データ取得
        sqlStr = Sql_Select_Set()

        Try
            '接続
            hdb.Connect("kokuho")
            ' Only the first table of the returned DataSet is bound to the report.
            rs = hdb.ExecuteSql3(sqlStr, -1)

            ' Reset discards any earlier report definition and data sources, so the data source is
            ' added only once.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = logdir + "H0804印.rdlc"
            ' The data source name must match the dataset name inside the RDLC, or the report
            ' cannot find its rows.
            rptds.Name = "DataSet1"
            rptds.Value = rs.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rptds)

            ' The Nothing arguments leave the device settings unset. The PDF is rendered fully in
            ' memory before anything is written.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)

            ' Cleanup has to come before Response.End, because no code after that call runs.
            hdb.Disconnect()
            rs.Dispose()
            rptds = Nothing

            ' Response.End raises ThreadAbortException. The first Catch absorbs it, so a finished
            ' PDF is never treated as an error. That Catch must stay before the general one.
            Response.End()

        Catch ex As ThreadAbortException
            '必須(ボタン押下時)
        Catch ex As Exception
            ' The error path also closes the connection, then reports the method name and the
            ' exception text.
            hdb.Disconnect()
            JMsgBox("Page_Load", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the full SELECT text with all filter values written in as literals. It depends on
    ''' Page_Load having set the g-fields already.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sqlstr As String = ""

        sqlstr = "select "

        sqlstr += " tb1.NENDO as tb1_NENDO"
        sqlstr += ",tb1.TCD as tb1_TCD"
        sqlstr += ",tb1.HCD as tb1_HCD"
        sqlstr += ",tb1.H0011 as tb1_H0011"
        sqlstr += ",tb1.H0012 as tb1_H0012"
        sqlstr += ",tb1.H0013 as tb1_H0013"
        sqlstr += ",tb1.H0014 as tb1_H0014"
        sqlstr += ",tb1.H0015 as tb1_H0015"
        sqlstr += ",tb1.H0016 as tb1_H0016"
        sqlstr += ",tb1.H0017 as tb1_H0017"
        sqlstr += ",tb1.H0018 as tb1_H0018"
        sqlstr += ",tb1.H0021 as tb1_H0021"
        sqlstr += ",tb1.H0022 as tb1_H0022"
        sqlstr += ",tb1.H0023 as tb1_H0023"
        sqlstr += ",tb1.H0024 as tb1_H0024"
        sqlstr += ",tb1.H0025 as tb1_H0025"
        sqlstr += ",tb1.H0026 as tb1_H0026"
        sqlstr += ",tb1.H0027 as tb1_H0027"
        sqlstr += ",tb1.H0028 as tb1_H0028"
        sqlstr += ",tb1.H0031 as tb1_H0031"
        sqlstr += ",tb1.H0032 as tb1_H0032"
        sqlstr += ",tb1.H0033 as tb1_H0033"
        sqlstr += ",tb1.H0034 as tb1_H0034"
        sqlstr += ",tb1.H0035 as tb1_H0035"
        sqlstr += ",tb1.H0036 as tb1_H0036"
        sqlstr += ",tb1.H0037 as tb1_H0037"
        sqlstr += ",tb1.H0038 as tb1_H0038"
        sqlstr += ",tb1.H0041 as tb1_H0041"
        sqlstr += ",tb1.H0042 as tb1_H0042"
        sqlstr += ",tb1.H0043 as tb1_H0043"
        sqlstr += ",tb1.H0044 as tb1_H0044"
        sqlstr += ",tb1.H0045 as tb1_H0045"
        sqlstr += ",tb1.H0046 as tb1_H0046"
        sqlstr += ",tb1.H0047 as tb1_H0047"
        sqlstr += ",tb1.H0048 as tb1_H0048"
        sqlstr += ",tb1.H0051 as tb1_H0051"
        sqlstr += ",tb1.H0052 as tb1_H0052"
        sqlstr += ",tb1.H0053 as tb1_H0053"
        sqlstr += ",tb1.H0054 as tb1_H0054"
        sqlstr += ",tb1.H0055 as tb1_H0055"
        sqlstr += ",tb1.H0056 as tb1_H0056"
        sqlstr += ",tb1.H0057 as tb1_H0057"
        sqlstr += ",tb1.H0058 as tb1_H0058"
        sqlstr += ",tb1.H0061 as tb1_H0061"
        sqlstr += ",tb1.H0062 as tb1_H0062"
        sqlstr += ",tb1.H0071 as tb1_H0071"
        sqlstr += ",tb1.H0072 as tb1_H0072"
        sqlstr += ",tb1.H0073 as tb1_H0073"
        sqlstr += ",tb1.H0074 as tb1_H0074"
        sqlstr += ",tb1.H0075 as tb1_H0075"
        sqlstr += ",tb1.H0077 as tb1_H0077"
        sqlstr += ",tb1.H0078 as tb1_H0078"
        sqlstr += ",tb1.H0081 as tb1_H0081"
        sqlstr += ",tb1.H0082 as tb1_H0082"
        sqlstr += ",tb1.H0083 as tb1_H0083"
        sqlstr += ",tb1.H0084 as tb1_H0084"
        sqlstr += ",tb1.H0085 as tb1_H0085"
        sqlstr += ",tb1.H0087 as tb1_H0087"
        sqlstr += ",tb1.H0088 as tb1_H0088"
        sqlstr += ",tb1.H0091 as tb1_H0091"
        sqlstr += ",tb1.H0092 as tb1_H0092"
        sqlstr += ",tb1.H0093 as tb1_H0093"
        sqlstr += ",tb1.H0094 as tb1_H0094"
        sqlstr += ",tb1.H0095 as tb1_H0095"
        sqlstr += ",tb1.H0097 as tb1_H0097"
        sqlstr += ",tb1.H0098 as tb1_H0098"
        sqlstr += ",tb1.H0101 as tb1_H0101"
        sqlstr += ",tb1.H0102 as tb1_H0102"
        sqlstr += ",tb1.H0103 as tb1_H0103"
        sqlstr += ",tb1.H0104 as tb1_H0104"
        sqlstr += ",tb1.H0105 as tb1_H0105"
        sqlstr += ",tb1.H0107 as tb1_H0107"
        sqlstr += ",tb1.H0108 as tb1_H0108"
        sqlstr += ",tb1.H0111 as tb1_H0111"
        sqlstr += ",tb1.H0112 as tb1_H0112"
        sqlstr += ",tb1.H0113 as tb1_H0113"
        sqlstr += ",tb1.H0114 as tb1_H0114"
        sqlstr += ",tb1.H0115 as tb1_H0115"
        sqlstr += ",tb1.H0117 as tb1_H0117"
        sqlstr += ",tb1.H0118 as tb1_H0118"
        sqlstr += ",tb1.H0121 as tb1_H0121"
        sqlstr += ",tb1.H0122 as tb1_H0122"
        sqlstr += ",tb1.H0131 as tb1_H0131"
        sqlstr += ",tb1.H0132 as tb1_H0132"
        sqlstr += ",tb1.H0133 as tb1_H0133"
        sqlstr += ",tb1.H0134 as tb1_H0134"
        sqlstr += ",tb1.H0135 as tb1_H0135"
        sqlstr += ",tb1.H0136 as tb1_H0136"
        sqlstr += ",tb1.H0137 as tb1_H0137"
        sqlstr += ",tb1.H0138 as tb1_H0138"
        sqlstr += ",tb1.H0141 as tb1_H0141"
        sqlstr += ",tb1.H0142 as tb1_H0142"
        sqlstr += ",tb1.H0143 as tb1_H0143"
        sqlstr += ",tb1.H0144 as tb1_H0144"
        sqlstr += ",tb1.H0145 as tb1_H0145"
        sqlstr += ",tb1.H0146 as tb1_H0146"
        sqlstr += ",tb1.H0147 as tb1_H0147"
        sqlstr += ",tb1.H0148 as tb1_H0148"
        sqlstr += ",tb1.H0151 as tb1_H0151"
        sqlstr += ",tb1.H0152 as tb1_H0152"
        sqlstr += ",tb1.H0161 as tb1_H0161"
        sqlstr += ",tb1.H0162 as tb1_H0162"
        sqlstr += ",tb1.H0163 as tb1_H0163"
        sqlstr += ",tb1.H0164 as tb1_H0164"
        sqlstr += ",tb1.H0165 as tb1_H0165"
        sqlstr += ",tb1.H0166 as tb1_H0166"
        sqlstr += ",tb1.H0167 as tb1_H0167"
        sqlstr += ",tb1.H0168 as tb1_H0168"
        sqlstr += ",tb1.H0171 as tb1_H0171"
        sqlstr += ",tb1.H0172 as tb1_H0172"
        sqlstr += ",tb1.H0173 as tb1_H0173"
        sqlstr += ",tb1.H0174 as tb1_H0174"
        sqlstr += ",tb1.H0175 as tb1_H0175"
        sqlstr += ",tb1.H0176 as tb1_H0176"
        sqlstr += ",tb1.H0177 as tb1_H0177"
        sqlstr += ",tb1.H0178 as tb1_H0178"
        sqlstr += ",tb1.H0181 as tb1_H0181"
        sqlstr += ",tb1.H0182 as tb1_H0182"
        sqlstr += ",tb1.H0191 as tb1_H0191"
        sqlstr += ",tb1.H0192 as tb1_H0192"
        sqlstr += ",tb1.H0193 as tb1_H0193"
        sqlstr += ",tb1.H0001 as tb1_H0001"
        sqlstr += ",tb1.H0063 as tb1_H0063"
        sqlstr += ",tb1.H0123 as tb1_H0123"
        ' Four era-formatted labels, with spaces removed, are returned as constant columns: 年度
        ' minus two years, minus one year, the year itself, and plus one year.
        sqlstr += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sqlstr += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sqlstr += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sqlstr += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        sqlstr += ", hm1.TNM as hm1_TNM"
        sqlstr += ", hm1.HNM as hm1_HNM"
        sqlstr += ", tm1.TNM as tm1_TNM"

        ' The prior insurer code is shown when it is positive, otherwise the current one, padded
        ' to three digits, so 7 becomes "007".
        sqlstr += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        sqlstr += ", jm1.印刷F as jm1_印刷F"
        sqlstr += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sqlstr += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        sqlstr += ", gm1.GENGO as gm1_GENGO"
        sqlstr += ", gm1.SDATE as gm1_SDATE"

        sqlstr += ", gm2.GENGO as gm2_GENGO"
        sqlstr += ", gm2.SDATE as gm2_SDATE"

        sqlstr += ", gm3.GENGO as gm3_GENGO"
        sqlstr += ", gm3.SDATE as gm3_SDATE"

        '指定月計算（国保中央会 新保険者の場合）
        Dim stuki As Date
        ' VB's And binds tighter than Or, so the test reads (1..299) Or 0 Or 999. Those insurers
        ' go back three months and all others go back two. For 年月 2020/06/01, insurer 100 gives
        ' 2020/03/01 and insurer 300 gives 2020/04/01.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' A Date joined to a string is formatted in the current culture's default date format.
        sqlstr += ",'" & stuki & "' as stuki"


        sqlstr += " from HENY0914 as tb1"

        '保険者ﾏｽﾀ
        sqlstr += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        '都道府県ﾏｽﾀ
        sqlstr += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '状況F
        sqlstr += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        'gm1元号(印刷年度)
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' Each GENGO join selects the era row whose SDATE..EDATE range covers the given date.
            ' Eight-digit yyyyMMdd strings sort in date order, so the string comparisons work as
            ' date comparisons.
            sqlstr += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sqlstr += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        'gm2元号(印刷年月の前月)
        sqlstr += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        'gm3元号(印刷予定年月)
        sqlstr += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The 年度 literal uses the same culture-dependent date text as the stuki column above.
        sqlstr += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sqlstr += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & ""
        ' When gikbn1 is 0, only the session's insurer is selected. When it is 1, every insurer
        ' whose master row has SEL = 1 is selected. Any other value matches no rows. The subquery
        ' must yield at most one row per TCD/HCD.
        sqlstr += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))"

        'メニュー445から下記検索条件なし呼出のため　268 取消 2019/08/26
        sqlstr += "  and  tb1.HCD between 001 and 887"

        ' Rows reach the report in insurer-code order.
        sqlstr += " ORDER BY tb1.hcd "
        sqlstr += ";"

        Return sqlstr

    End Function


    ''' <summary>
    ''' JavaScriptStringEncode escapes quotes and line breaks, so the messages cannot end the
    ''' alert's string literal early. The "\n" is written as backslash-n, which JavaScript turns
    ''' into a line break between the two parts.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim p_scrstr As String = ""
        p_scrstr = "<script language=javascript>"
        p_scrstr += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        p_scrstr += "</script>"
        ' The script is written into the response as it stands. No PDF is sent on this path,
        ' because rendering or the query has already failed.
        Response.Write(p_scrstr)
    End Sub

End Class
