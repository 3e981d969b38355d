' Produces a PDF report for one prefecture and insurer selection and streams it straight to the
' browser. Page_Load copies the session parameter structure into the page fields, then calls
' Sql_Select_Set, which builds one SELECT from those fields. The query runs over ODBC, and its
' first result table is bound to the local report H0703Z印.rdlc, rendered as PDF and written to the
' response. The fields must be filled before Sql_Select_Set runs, because the query text is built
' entirely from them. Any failure other than the request ending is shown through JMsgBox as a
' script alert.
Imports System.Web
Imports Microsoft.Reporting.WebForms
Partial Public Class H0703Z印
    Inherits System.Web.UI.Page

    'コモンクラス
    Private guserid As String
    ''' <summary>
    ''' Prefecture and insurer numbers, target month and fiscal-year date, all copied from the
    ''' session; Sql_Select_Set embeds them in its WHERE clause and its GENGO date-range joins.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    Private gmenu As String                     'メニュー暗記
    ''' <summary>
    ''' Only gikbn1 reaches the query. There, 0 selects rows by the chosen insurer number, and 1
    ''' selects rows whose insurer-master SEL flag is 1.
    ''' </summary>
    Private gikbn1 As Integer       '1:矯正対象
    Private gikbn2 As Integer       '2:３割対象
    Private gikbn3 As Integer       '3:特登対象
    Private gskbn1 As String        '1:矯正対象
    Private gskbn2 As String        '2:３割対象
    Private gskbn3 As String        '3:特登対象
    Private gchkkey As String
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Supplies GetWareki, which gives the era-year labels placed in the query's constant columns.
    ''' </summary>
    Private cm As New ClsCommon
    Private pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Fromからのパラメータ取得
        If Session("Param") Is Nothing Then
            'Fromから遷移
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' CType throws if the session holds some other type; this cast sits outside the Try,
            ' so JMsgBox does not report it.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' ﾊﾟﾗﾒｰﾀｰのｽﾄﾗｸﾁｬを変数に格納する。
        guserid = pm.guserid
        ' Reached only when the parameter exists, since Response.Redirect(url) ends the request
        ' when it is missing.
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
        ' Example: fiscal year 2023/04/01, month 2023/06/01, prefecture 13, insurer 5 and div 1
        ' give "2023"+"202306"+"13"+"005"+"01" = "20232023061300501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
                      & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") _
                      & gdiv.ToString("d2")

        '画面初期状態設定-------------------------------------------------------------------
        Dim rootFolder As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        ' Created before the Try so that Finally can always call Disconnect, whether rendering
        ' succeeds, ends the request or fails.
        Dim odbc As OdbcDbIf = New OdbcDbIf
        Dim ds As System.Data.DataSet = New DataSet("DataSet1")
        Dim rds As ReportDataSource = New ReportDataSource()
        Dim a_Sql As String

        'データの取得----------------------------------------------------------------
        a_Sql = Sql_Select_Set()

        Try
            odbc.Connect("kokuho")     '----------------------------------ODBCクラスの使用宣言(接続)
            ' The whole report reads only the first table of this result.
            ds = odbc.ExecuteSql3(a_Sql, -1)

            ' Reset clears any earlier report definition and data sources, so exactly one DataSet1
            ' source is bound.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = rootFolder & "H0703Z印.rdlc"
            ' The ReportViewer binds this source to the RDLC dataset of the same name, so renaming
            ' either breaks the report data.
            rds.Name = "DataSet1"
            ' If the query returns no table, Tables(0) throws and the general Catch shows the
            ' message.
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            ' Rendering happens in memory; the full PDF is held as one byte array before anything
            ' is written.
            Dim bytes() As Byte = ReportViewer1.LocalReport.Render("PDF")

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End ends the request by raising ThreadAbortException, which the first Catch
            ' absorbs, so nothing after this line in the Try block runs.
            Response.End()

            'ﾃﾞｰﾀﾍﾞｰｽｸﾛｰｽﾞ
            odbc.Disconnect()
            ds.Dispose()
            rds = Nothing

            Exit Sub

        Catch ex As System.Threading.ThreadAbortException
            'Response.End()が発生時に、例外をキャッチしスルーする(ページフリーズ対応)

        Catch ex As Exception
            'ｴﾗｰ出力
            JMsgBox("Page_Load", ex.Message)
        Finally
            'ﾃﾞｰﾀﾍﾞｰｽｸﾛｰｽﾞ
            odbc.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the complete query text with every parameter embedded as a literal, so the result
    ''' depends only on the page fields filled in Page_Load.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim a_sql As String = ""

        '★帳票用テーブルから該当データを取得
        a_sql = "select "
        ' The tb1_, hm1_ and similar aliases become the column names of the DataTable that the
        ' report reads.
        a_sql += " tb1.NENDO as tb1_NENDO"
        a_sql += ",tb1.TCD as tb1_TCD"
        a_sql += ",tb1.HCD as tb1_HCD"
        a_sql += ",tb1.H2171 as tb1_H2171"
        a_sql += ",tb1.H2173 as tb1_H2173"
        'No000
        a_sql += ",tb1.H2174 as tb1_H2174"
        a_sql += ",tb1.H2178 as tb1_H2178"
        a_sql += ",tb1.H2177 as tb1_H2177"
        a_sql += ",tb1.H2179 as tb1_H2179"
        'NO001
        a_sql += ",tb1.H204001 as tb1_H204001"
        a_sql += ",tb1.H204002 as tb1_H204002"
        a_sql += ",tb1.H204003 as tb1_H204003"
        a_sql += ",tb1.H204004 as tb1_H204004"
        a_sql += ",tb1.H204005 as tb1_H204005"
        a_sql += ",tb1.H204006 as tb1_H204006"
        a_sql += ",tb1.H204007 as tb1_H204007"
        a_sql += ",tb1.H204008 as tb1_H204008"
        a_sql += ",tb1.H204009 as tb1_H204009"
        a_sql += ",tb1.H204101 as tb1_H204101"
        a_sql += ",tb1.H204102 as tb1_H204102"
        a_sql += ",tb1.H204103 as tb1_H204103"
        a_sql += ",tb1.H204104 as tb1_H204104"
        a_sql += ",tb1.H204105 as tb1_H204105"
        a_sql += ",tb1.H204106 as tb1_H204106"
        a_sql += ",tb1.H204107 as tb1_H204107"
        a_sql += ",tb1.H204108 as tb1_H204108"
        a_sql += ",tb1.H204109 as tb1_H204109"
        a_sql += ",tb1.H204301 as tb1_H204301"
        a_sql += ",tb1.H204302 as tb1_H204302"
        a_sql += ",tb1.H204303 as tb1_H204303"
        a_sql += ",tb1.H204304 as tb1_H204304"
        a_sql += ",tb1.H204305 as tb1_H204305"
        a_sql += ",tb1.H204306 as tb1_H204306"
        a_sql += ",tb1.H204307 as tb1_H204307"
        a_sql += ",tb1.H204308 as tb1_H204308"
        a_sql += ",tb1.H204309 as tb1_H204309"
        a_sql += ",tb1.H204401 as tb1_H204401"
        a_sql += ",tb1.H204402 as tb1_H204402"
        a_sql += ",tb1.H204403 as tb1_H204403"
        a_sql += ",tb1.H204404 as tb1_H204404"
        a_sql += ",tb1.H204405 as tb1_H204405"
        a_sql += ",tb1.H204406 as tb1_H204406"
        a_sql += ",tb1.H204407 as tb1_H204407"
        a_sql += ",tb1.H204408 as tb1_H204408"
        a_sql += ",tb1.H204409 as tb1_H204409"
        a_sql += ",tb1.H204801 as tb1_H204801"
        a_sql += ",tb1.H204802 as tb1_H204802"
        a_sql += ",tb1.H204803 as tb1_H204803"
        a_sql += ",tb1.H204804 as tb1_H204804"
        a_sql += ",tb1.H204805 as tb1_H204805"
        a_sql += ",tb1.H204806 as tb1_H204806"
        a_sql += ",tb1.H204807 as tb1_H204807"
        a_sql += ",tb1.H204808 as tb1_H204808"
        a_sql += ",tb1.H204809 as tb1_H204809"
        a_sql += ",tb1.H204601 as tb1_H204601"
        a_sql += ",tb1.H204602 as tb1_H204602"
        a_sql += ",tb1.H204603 as tb1_H204603"
        a_sql += ",tb1.H204604 as tb1_H204604"
        a_sql += ",tb1.H204605 as tb1_H204605"
        a_sql += ",tb1.H204606 as tb1_H204606"
        a_sql += ",tb1.H204607 as tb1_H204607"
        a_sql += ",tb1.H204608 as tb1_H204608"
        a_sql += ",tb1.H204609 as tb1_H204609"
        a_sql += ",tb1.H204701 as tb1_H204701"
        a_sql += ",tb1.H204702 as tb1_H204702"
        a_sql += ",tb1.H204703 as tb1_H204703"
        a_sql += ",tb1.H204704 as tb1_H204704"
        a_sql += ",tb1.H204705 as tb1_H204705"
        a_sql += ",tb1.H204706 as tb1_H204706"
        a_sql += ",tb1.H204707 as tb1_H204707"
        a_sql += ",tb1.H204708 as tb1_H204708"
        a_sql += ",tb1.H204709 as tb1_H204709"
        a_sql += ",tb1.H204901 as tb1_H204901"
        a_sql += ",tb1.H204902 as tb1_H204902"
        a_sql += ",tb1.H204903 as tb1_H204903"
        a_sql += ",tb1.H204904 as tb1_H204904"
        a_sql += ",tb1.H204905 as tb1_H204905"
        a_sql += ",tb1.H204906 as tb1_H204906"
        a_sql += ",tb1.H204907 as tb1_H204907"
        a_sql += ",tb1.H204908 as tb1_H204908"
        a_sql += ",tb1.H204909 as tb1_H204909"

        ' Formats H0013 as an era date, with the year counted within the era whose GENGO range
        ' covers the date. The year is the calendar year minus the start year taken from SDATE,
        ' plus one; for example, 2020-03-15 in an era starting 2019 gives year 2, then 3月15日.
        a_sql += ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS tb1_H0013"

        a_sql += ", (gg2.GENGO || to_number(to_char(tb1.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0020,'MM'),'99') || '月' || to_number(to_char(tb1.H0020,'DD'),'99') || '日') AS tb1_H0020"

        ' Four constant columns carry era labels for the fiscal years two before, one before, the
        ' current one and one after. Spaces are stripped, and every row repeats the same values.
        a_sql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        a_sql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        a_sql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        a_sql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        a_sql += ", hm1.TNM as hm1_TNM"
        a_sql += ", hm1.HNM as hm1_HNM"
        a_sql += ", tm1.TNM as tm1_TNM"
        'NO001
        a_sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        a_sql += ", jm1.印刷F as jm1_印刷F"
        a_sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time part is kept, formatted as 24-hour HH:MI:SS.
        a_sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 give the era name and start for the fiscal year, the target month and
        ' stuki.
        a_sql += ", gm1.GENGO as gm1_GENGO"
        a_sql += ", gm1.SDATE as gm1_SDATE"
        a_sql += ", gm2.GENGO as gm2_GENGO"
        a_sql += ", gm2.SDATE as gm2_SDATE"
        a_sql += ", gm3.GENGO as gm3_GENGO"
        a_sql += ", gm3.SDATE as gm3_SDATE"

        'NO000
        Dim dtestuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 _
                                  Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 _
                                  Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, _
                                  DateAdd("m", -3, gﾈﾝｹﾞﾂ), _
                                  DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Embedded using Visual Basic's default culture-dependent Date-to-String conversion,
        ' unlike the yyyyMMdd strings used in the joins.
        a_sql += ",'" & dtestuki & "' as stuki"

        '1.ワーク ・・・・・・・・・・・・・・・・・・・・・・・・・
        a_sql += " from HENY08031A as tb1"
        '2.マスタＪＯＩＮ ・・・・・・・・・・・・・・・・・・・・・
        a_sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD" & _
                                              " and  hm1.HCD = tb1.HCD"
        ' The prefecture master is matched on TCD alone.
        a_sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '状況ファイル
        a_sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO" & _
                                         " and jm1.TCD=tb1.TCD" & _
                                         " and jm1.HCD=tb1.HCD" & _
                                         " and jm1.DIV='H'"

        'No000 和暦取得変更　ここから
        '対象月が2019/01の場合は、5か月繰り下げ比較を行う。
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' Example: fiscal year 2019/01/01 is looked up as 20190601 instead.
            a_sql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" & _
                                                " AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Every other fiscal year is looked up by its own date.
            a_sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & _
                                                " AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Matches the era covering the target month, for gm2_GENGO and gm2_SDATE.
        a_sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & _
                                            " AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Uses the same three- or two-month-earlier date as the stuki column, so the era always
        ' agrees with it.
        a_sql += " left join GENGO as gm3 on gm3.SDATE <= '" & dtestuki.ToString("yyyyMMdd") & "'" & _
                                            " AND gm3.EDATE >= '" & dtestuki.ToString("yyyyMMdd") & "'"
        'No000 和暦取得変更　ここまで

        a_sql += " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD')" & _
                                        " AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        ' gg1 and gg2 are matched per row from each record's own H0013 and H0020 dates, unlike gm1
        ' to gm3, which are fixed by the parameters.
        a_sql += " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb1.H0020,'YYYYMMDD')" & _
                                        " AND gg2.EDATE >= to_char(tb1.H0020,'YYYYMMDD')"

        '3.検索条件 ・・・・・・・・・・・・・・・・・・・・・・・・・
        a_sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        ' TCD is compared as a number, so no quotes are added.
        a_sql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()

        ' With gikbn1 = 0, only the chosen insurer's rows are returned; with 1, all insurers
        ' flagged SEL = 1 are returned. Any other value matches nothing. Both paths keep only HCD
        ' 300 to 887, so, for example, insurer 150 with gikbn1 = 0 yields no rows. The SEL
        ' subquery must find at most one master row per TCD and HCD.
        a_sql += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & _
                  " and   " & gikbn1.ToString() & " = 0)" & _
                  " or ( " & _
                  "(select SEL from 保険者マスタ where " & _
                  " TCD = tb1.TCD " & _
                  " and  HCD = tb1.HCD) " & _
                  " = 1 " & _
                  " and   " & gikbn1.ToString() & _
                  "= 1)) " & _
                  " and  tb1.HCD between 300 and 887"

        '4.表示順  ・・・・・・・・・・・・・・・・・・・・・・・・・
        a_sql += " ORDER BY tb1.hcd "
        '5.レコード数制限・・・・・・・・・・・・・・・・・・・・・・
        a_sql += ";"

        ' The text ends with a semicolon and goes to ExecuteSql3 unchanged.
        Return a_sql
    End Function

    ''' <summary>
    ''' Both parts are JavaScript-string-encoded, so quotes or line breaks in an exception message
    ''' stay inside the single-quoted alert text. The \n between them is a JavaScript newline.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim script As String = "<script language=javascript>"
        script += "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        script += "</script>"
        Response.Write(script)
    End Sub
End Class
