' Builds a printable PDF report from one SQL query. On load, the page copies the request
' parameters from the session into page fields, because Sql_Select_Set reads those fields while
' building the query text. It runs the query through an ODBC wrapper, binds the first result table
' to the local report definition HK34印.rdlc as "DataSet1", renders the report as PDF and writes
' the bytes as the whole response. A missing session sends the user to the login page. Failures
' other than the abort raised by Response.End are shown through JMsgBox as a browser alert.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security
Imports System.Security.Permissions
Imports Microsoft.Reporting.WebForms

Public Class HK34印
    Inherits System.Web.UI.Page

    Dim guserid As String                       'ﾕｰｻﾞｰID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer              '//都道府県
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                 '//保険者
    Dim gﾈﾝｹﾞﾂ As Date                          '//年月
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer                         '//保険事業or健康づくり
    Dim gmenu As String                         '//部署＆モード

    Dim gikbn1 As Integer                       '//表示対象保険者区分
    Dim gikbn2 As Integer                       '//表示対象保険者区分
    Dim gikbn3 As Integer                       '//表示対象保険者区分
    Dim gskbn1 As String                        '//表示対象者区分
    Dim gskbn2 As String                        '//表示対象者区分
    Dim gskbn3 As String                        '//表示対象者区分

    Dim gchkkey As String
    Dim gupdchk(8) As String                    '//排他ﾁｪｯｸ用

    Dim cm As New ClsCommon                     '共通クラス
    Dim pm As ClsCommon.Param_Struct            '引き渡しﾊﾟﾗﾒｰﾀ

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '------------------------------------------------------------------------
        'ﾒﾆｭｰ(親)からの貰い事項
        '1.ﾕｰｻﾞｰID             --> SESSIONで
        '2.健康保険組合番号    --> SESSIONで
        '3.保険者証番号        --> SESSIONで
        '4.処理年月            --> SESSIONで
        '------------------------------------------------------------------------

        '//SESSION情報取得
        If Session("Param") Is Nothing Then
            ' Redirect with no second argument also ends the response, so the field assignments
            ' below run only when the session holds a parameter block.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")   '//タイムアウト
        Else
            pm = Session("Param")
        End If

        '//変数へ格納
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ   'Integer
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ         'Integer
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                         'Date
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                           'Date
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' Concatenates fixed-width parts. For example, fiscal year 2020, month March 2021,
        ' prefecture 5, insurer 12 and division 1 give "2020" + "202103" + "05" + "012" + "01" =
        ' "20202021030501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' The physical path of the application root, used below to find the .rdlc file next to the
        ' pages.
        Dim parent As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        Dim odbc As OdbcDbIf = New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim ds1 As New Microsoft.Reporting.WebForms.ReportDataSource
        Dim sql As String
        ' Built before connecting, and only after the fields above are set, because the query text
        ' embeds their values.
        sql = Sql_Select_Set()

        '----------------------------------------------------------
        'DB接続
        '----------------------------------------------------------
        Try
            odbc.Connect("kokuho")
            ds = odbc.ExecuteSql3(sql, -1)

            ' Reset clears any earlier report definition and data sources, so the single source
            ' added below is the only one bound.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = parent + "HK34印.rdlc"
            ' This name must match the dataset name declared inside the .rdlc, or the report finds
            ' no data.
            ds1.Name = "DataSet1"
            ds1.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(ds1)

            Dim ReportBytes() As Byte
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim fileNameExtension As String = Nothing
            Dim streams() As String = Nothing
            Dim warnings() As Warning = Nothing
            ' Renders with default device settings; the output parameters are received but not
            ' used.
            ReportBytes = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, fileNameExtension, streams, warnings)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(ReportBytes)
            ' Response.End stops the request by raising ThreadAbortException, which the first
            ' Catch absorbs so it is not reported as a database error.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException
            'RESPONSE.ENDをコールしたときにスロー
        Catch ex As Exception
            'データベース処理中にエラーが発生しました。
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success, on error and after Response.End. If the query failed, ds is still
            ' the empty DataSet created above, so Dispose still has an object.
            odbc.Disconnect()

            ds.Dispose()
            ds1 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' //[データ取得用SQL文作成]における処理
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSQL As String = ""
        '-------------------------------------------------------------------------------
        ' データ取得用SQL文作成
        '-------------------------------------------------------------------------------
        '//固定情報取得
        strSQL = "select "
        strSQL = strSQL & " tb1.H0002 as tb1_H0002"
        strSQL = strSQL & ",tb1.H0003 as tb1_H0003"             '状況F.都道府県番号
        strSQL = strSQL & ",tb1.H0004 as tb1_H0004"             '状況F.保険者番号
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"             '状況F.印刷F
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"             '状況F.ﾁｪｯｸ日付
        strSQL = strSQL & ",tb1.H0014 as tb1_H0014"             '状況F.ﾁｪｯｸ時間
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"

        strSQL = strSQL & ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL & ",tb1.H0043 as tb1_H0043"
        strSQL = strSQL & ",tb1.H0044 as tb1_H0044"

        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL & ",tb1.H0054 as tb1_H0054"

        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0063 as tb1_H0063"
        strSQL = strSQL & ",tb1.H0064 as tb1_H0064"

        strSQL = strSQL & ",tb1.H0151 as tb1_H0151"
        strSQL = strSQL & ",tb1.H0152 as tb1_H0152"
        strSQL = strSQL & ",tb1.H0153 as tb1_H0153"
        strSQL = strSQL & ",tb1.H0154 as tb1_H0154"

        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"

        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL & ",tb1.H0113 as tb1_H0113"
        strSQL = strSQL & ",tb1.H0114 as tb1_H0114"

        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL & ",tb1.H0134 as tb1_H0134"


        ' A correlated subquery, so each report row carries the DIV of its own prefecture and
        ' insurer pair.
        strSQL = strSQL & ",(select DIV from 保険者マスタ where " & _
                  " TCD=tb1.TCD " & _
                  " and  HCD=tb1.HCD) as DIV"

        '報告年月和暦
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' Together with the line above, this builds era labels for the fiscal year shifted by -2,
        ' -1, 0 and +1 years, with spaces removed. They are embedded as string literals, so every
        ' row carries the same labels.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        'マスタ----------------------------
        strSQL = strSQL & ", hm1.TNM as hm1_TNM"                                               '保険者マスタ.都道府県名
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"                                               '保険者マスタ.保険者名
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"                                               '都道府県ﾏｽﾀ.都道府県名
        ' Prefers a positive oldhcd over hcd and pads it to three digits. For example, oldhcd 0
        ' and hcd 45 give "045", while oldhcd 7 gives "007".
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000')" _
                                     & " else to_char(hm1.hcd,'FM000') end as hm1_hcd"                              '保険者マスタ.保険者名

        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"                                           '状況F.印刷F
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"                                   '状況F.ﾁｪｯｸ日付
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"             '状況F.ﾁｪｯｸ時間

        '年号ﾏｽﾀ追加
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"                                           '年号ﾏｽﾀ.元号(koyma01.dbf)
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"                                           '年号ﾏｽﾀ.開始日付(koyma01.dbf)
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"                                           '年号ﾏｽﾀ.元号(koyma02.dbf)
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"                                           '年号ﾏｽﾀ.開始日付(koyma02.dbf)
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"                                           '年号ﾏｽﾀ.元号(当月末)
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"                                           '年号ﾏｽﾀ.開始日付(当月末)
        Dim stuki As Date
        ' And binds tighter than Or, so insurer numbers 1 to 299, 0 and 999 go back three months
        ' and all others go back two. For example, June 2021 with insurer 150 gives March 2021,
        ' and with insurer 400 gives April 2021. IIf evaluates both DateAdd calls.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is inserted as text in the default Date string format of the current culture.
        strSQL = strSQL & ",'" & stuki & "' as stuki"
        ' Writes H0004 as era name, then year within the era, then month and day. The year is
        ' H0004's year minus the era start year taken from SDATE, plus one. For example,
        ' 2020-07-15 in an era starting in 2019 gives the era name followed by 2年7月15日.
        strSQL = strSQL & ", (gg1.GENGO || to_number(to_char(tb1.H0004,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0004,'MM'),'99') || '月' || to_number(to_char(tb1.H0004,'DD'),'99') || '日') AS GH0004"
        '---------------------------------------------------------------------------------------------------

        strSQL = strSQL & " from HENK03 as tb1"                         '状況Ｆ

        ' Left joins keep every HENK03 row even when a master row is missing; the master columns
        ' are then null.
        strSQL = strSQL & " left join 保険者マスタ as hm1"
        strSQL = strSQL & " on"
        strSQL = strSQL & " hm1.TCD = tb1.TCD"
        strSQL = strSQL & " and "
        strSQL = strSQL & " hm1.HCD = tb1.HCD"                          '保険者マスタ

        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1"
        strSQL = strSQL & " on"
        strSQL = strSQL & " tm1.TCD = tb1.TCD"                          '都道府県ﾏｽﾀ

        ' Only status rows with DIV 'H' attach; other divisions never match.
        strSQL = strSQL & " left join 状況F as jm1"
        strSQL = strSQL & " on"
        strSQL = strSQL & " jm1.NENDO=tb1.NENDO"
        strSQL = strSQL & " and"
        strSQL = strSQL & " jm1.TCD=tb1.TCD"
        strSQL = strSQL & " and"
        strSQL = strSQL & " jm1.HCD=tb1.HCD"
        strSQL = strSQL & " and"
        strSQL = strSQL & " jm1.DIV='H'"                    '状況Ｆ

        '年号ﾏｽﾀ追加
        strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        ' The dates are compared as yyyyMMdd text, which orders the same way as the dates because
        ' the width is fixed.
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        '----------------------
        strSQL = strSQL & " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0004,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0004,'YYYYMMDD')"
        '---------------------------------------------------------------------------------------------------

        strSQL = strSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & _
                                   " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and " & _
                " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" & _
                    " or ( (select SEL from 保険者マスタ where " & _
                                              " TCD = tb1.TCD " & _
                                              " and  HCD = tb1.HCD)  = 1 " & _
                            " and   " & gikbn1.ToString & "= 1)) " & _
        " and  tb1.HCD between 300 and 887"
        ' Orders rows by insurer code, so report pages follow that order.
        strSQL = strSQL & " ORDER BY tb1.hcd "       '//2014/12/1 追加
        strSQL = strSQL & ";"

        Return strSQL
    End Function

    ''' <summary>
    ''' Emits an alert script into the response. Both texts are JavaScript-string-encoded so quotes
    ''' or line breaks in an exception message stay inside the literal. The \n puts them on separate
    ''' lines.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        '-----------------------------------------------------------------------------------
        ' ﾒｯｾｰｼﾞﾎﾞｯｸｽ表示って事？
        '-----------------------------------------------------------------------------------
        Dim sMsg As String

        sMsg = "<script language=javascript>"
        sMsg = sMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        sMsg = sMsg & "</script>"
        Response.Write(sMsg)

    End Sub


End Class
