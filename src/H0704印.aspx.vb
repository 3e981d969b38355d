' Builds one PDF report from the year, prefecture and insurer held in the session parameter
' structure and streams it as the whole response. Page_Load copies Param_Struct into the page
' fields and then calls Sql_Select_Set, which reads those fields, so the copy must come first. The
' query runs on the kokuho connection, its first table is bound as DataSet1 to H0704印.rdlc, and
' the rendered bytes are written out before Response.End stops the page. A database or report
' error is shown through JMsgBox instead, and the connection is closed in every case.
Imports System.IO.File
Imports Microsoft.Reporting.WebForms

Public Class H0704印
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents ReportViewer1 As Global.Microsoft.Reporting.WebForms.ReportViewer
    Protected WithEvents ObjectDataSource1 As Global.System.Web.UI.WebControls.ObjectDataSource

    Dim guserid As String ' ﾕｰｻﾞｰID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer ' 都道府県
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer ' 保険者番号
    Dim gﾈﾝｹﾞﾂ As Date ' 年月度
    Dim gﾈﾝﾄﾞ As Date                                               ' 初期処理で設定された年度を保持
    Dim gdiv As Integer ' 出力区分 1:集計作成 2:修正入力 3:点検結果
    Dim gmenu As String ' ﾒﾆｭｰ名
    Dim gikbn1 As Integer '点検（帳票種別毎チェック未選択），点検未チェックフラグ 0:未選択 1:選択
    Dim gikbn2 As Integer '2:月報一覧表，表示フラグ 0:表示しない 1:エラーのみ 2:すべて
    Dim gikbn3 As Integer '点検0:チェック1～3（0:優先度高 1:優先度中 2:優先度低）種別なし
    Dim gskbn1 As String                                           '選択帳票種別の文字列
    Dim gskbn2 As String
    Dim gskbn3 As String

    Dim gchkkey As String
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Without Session("Param") the redirect to the login page ends the request, so the field
    ''' copies below never run against a default structure.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ページの読込

        'パラメタ取得
        If Session("Param") Is Nothing Then
            'ログイン画面へ
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            'データ等の取得
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        '取得したパラメタを変数へ格納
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

        ' The key concatenates the year, the year-month, the prefecture as two digits, the insurer
        ' as three digits and gdiv as two digits; for example, prefecture 5, insurer 12 and gdiv 2
        ' add "05", "012" and "02". Values wider than the format are not cut, so the key length
        ' can vary.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' The physical path of the application root is used as the folder for the report
        ' definition file.
        Dim mspath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim lio_DB As New OdbcDbIf
        Dim lio_Ds As New DataSet("DataSet1")
        Dim lio_Rds As New ReportDataSource


        Dim Sql_Select As String

        Sql_Select = Sql_Select_Set()

        Try

            lio_DB.Connect("kokuho")

            ' Only Tables(0) of the returned set is bound to the report below.
            lio_Ds = lio_DB.ExecuteSql3(Sql_Select, -1)

            ' Reset clears any earlier report definition and data sources before the path and the
            ' single data source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = mspath & "H0704印.rdlc"

            ' This name has to match the data set name inside the rdlc file, or the report finds
            ' no data.
            lio_Rds.Name = "DataSet1"
            lio_Rds.Value = lio_Ds.Tables(0)

            ReportViewer1.LocalReport.DataSources.Add(lio_Rds)

            Dim bytes() As Byte
            bytes = ReportViewer1.LocalReport.Render("PDF")

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, which the first Catch below ignores, so
            ' only the Finally block runs after this point.
            Response.End()

            lio_Ds.Dispose()
            lio_Rds = Nothing

        Catch oExcept As System.Threading.ThreadAbortException
            ' Response.End()で飛んでくる分は無視

        Catch oExcept As Exception
            'データベースアクセスエラーー＞終了

            Call JMsgBox("Page_Load", oExcept.Message)

        Finally
            ' Runs after the abort from Response.End as well as after a caught error, so the
            ' connection is always released.
            lio_DB.Disconnect()

        End Try

    End Sub

    ''' <summary>
    ''' Assembles one SELECT statement as a string. All filter values come from the page fields that
    ''' Page_Load has already filled.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        'SQL文の設定

        Dim w_SQL As String = ""

        w_SQL = "select "

        '----------------------------------------------------------------------
        '   帳票クラス退避域(HENY0703)
        '----------------------------------------------------------------------

        w_SQL += " tb1.NENDO as tb1_NENDO"
        w_SQL += ",tb1.TCD as tb1_TCD"
        w_SQL += ",tb1.HCD as tb1_HCD"

        ' Every data column gets a tb1_ prefixed alias, and the report fields bind to these
        ' aliases by name.
        w_SQL += ",tb1.H5281 as tb1_H5281"
        w_SQL += ",tb1.H5282 as tb1_H5282"
        w_SQL += ",tb1.H5283 as tb1_H5283"
        w_SQL += ",tb1.H5321 as tb1_H5321"
        w_SQL += ",tb1.H5322 as tb1_H5322"
        w_SQL += ",tb1.H5323 as tb1_H5323"
        w_SQL += ",tb1.H5431 as tb1_H5431"
        w_SQL += ",tb1.H5432 as tb1_H5432"
        w_SQL += ",tb1.H5433 as tb1_H5433"
        w_SQL += ",tb1.H5291 as tb1_H5291"
        w_SQL += ",tb1.H5294 as tb1_H5294"
        w_SQL += ",tb1.H5311 as tb1_H5311"
        w_SQL += ",tb1.H5314 as tb1_H5314"
        w_SQL += ",tb1.H5251 as tb1_H5251"
        w_SQL += ",tb1.H5252 as tb1_H5252"
        w_SQL += ",tb1.H5254 as tb1_H5254"
        w_SQL += ",tb1.H5261 as tb1_H5261"
        w_SQL += ",tb1.H5264 as tb1_H5264"
        w_SQL += ",tb1.H5271 as tb1_H5271"
        w_SQL += ",tb1.H5272 as tb1_H5272"
        w_SQL += ",tb1.H5274 as tb1_H5274"
        w_SQL += ",tb1.H5361 as tb1_H5361"
        w_SQL += ",tb1.H5363 as tb1_H5363"
        w_SQL += ",tb1.H5371 as tb1_H5371"
        w_SQL += ",tb1.H5373 as tb1_H5373"
        w_SQL += ",tb1.H5381 as tb1_H5381"
        w_SQL += ",tb1.H5383 as tb1_H5383"
        w_SQL += ",tb1.H5391 as tb1_H5391"
        w_SQL += ",tb1.H5393 as tb1_H5393"
        w_SQL += ",tb1.H5401 as tb1_H5401"
        w_SQL += ",tb1.H5403 as tb1_H5403"
        w_SQL += ",tb1.H5411 as tb1_H5411"
        w_SQL += ",tb1.H5413 as tb1_H5413"
        w_SQL += ",tb1.H5421 as tb1_H5421"
        w_SQL += ",tb1.H5422 as tb1_H5422"
        w_SQL += ",tb1.H5423 as tb1_H5423"
        w_SQL += ",tb1.H5292 as tb1_H5292"
        w_SQL += ",tb1.H5312 as tb1_H5312"
        w_SQL += ",tb1.H5441 as tb1_H5441"
        w_SQL += ",tb1.H5444 as tb1_H5444"
        w_SQL += ",tb1.H5362 as tb1_H5362"
        w_SQL += ",tb1.H5372 as tb1_H5372"
        w_SQL += ",tb1.H5382 as tb1_H5382"
        w_SQL += ",tb1.H5392 as tb1_H5392"
        w_SQL += ",tb1.H5402 as tb1_H5402"
        w_SQL += ",tb1.H5412 as tb1_H5412"
        w_SQL += ",tb1.H5424 as tb1_H5424"
        w_SQL += ",tb1.H5442 as tb1_H5442"
        w_SQL += ",tb1.H5262 as tb1_H5262"
        w_SQL += ",tb1.H5471 as tb1_H5471"
        w_SQL += ",tb1.H5481 as tb1_H5481"
        w_SQL += ",tb1.H5491 as tb1_H5491"
        w_SQL += ",tb1.H5504 as tb1_H5504"
        w_SQL += ",tb1.H5503 as tb1_H5503"
        w_SQL += ",tb1.H5502 as tb1_H5502"
        w_SQL += ",tb1.H5511 as tb1_H5511"
        w_SQL += ",tb1.H5521 as tb1_H5521"
        w_SQL += ",tb1.H5531 as tb1_H5531"
        w_SQL += ",tb1.H5501 as tb1_H5501"

        '元号の年度表示
        w_SQL += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        w_SQL += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        w_SQL += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        w_SQL += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        '----------------------------------------------------------------------
        '   保険者ﾏｽﾀ(HOKN00)
        '----------------------------------------------------------------------
        w_SQL += ", hm1.TNM as hm1_TNM"
        w_SQL += ", hm1.HNM as hm1_HNM"

        '----------------------------------------------------------------------
        '   都道府県ﾏｽﾀ(TDFK00)
        '----------------------------------------------------------------------
        w_SQL += ", tm1.TNM as tm1_TNM"

        ' Shows oldhcd when it is above zero and hcd otherwise, zero-padded to three digits; for
        ' example, oldhcd 0 and hcd 7 give "007".
        w_SQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        '----------------------------------------------------------------------
        '   状況F
        '----------------------------------------------------------------------
        w_SQL += ", jm1.印刷F as jm1_印刷F" 'プレビューで見れない 000070
        w_SQL += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is formatted as a 24-hour clock string.
        w_SQL += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        '月報一覧粗防止
        w_SQL += ", gm1.GENGO as gm1_GENGO"
        w_SQL += ", gm1.SDATE as gm1_SDATE"
        w_SQL += ", gm2.GENGO as gm2_GENGO"
        w_SQL += ", gm2.SDATE as gm2_SDATE"
        w_SQL += ", gm3.GENGO as gm3_GENGO"
        w_SQL += ", gm3.SDATE as gm3_SDATE"
        '月報一覧粗防止
        Dim wstuki As Date
        ' In VB, And binds tighter than Or, so insurer numbers 1 to 299, 0 and 999 use a date
        ' three months before gﾈﾝｹﾞﾂ, and any other number, such as 350, uses two months before.
        wstuki = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))

        ' The date is embedded as text in the current culture's format.
        w_SQL += ",'" & wstuki & "' as stuki"


        '----------------------------------------------------------------------
        '   メイン(HENY0703)
        '----------------------------------------------------------------------
        w_SQL += " from HENY08032 as tb1"
        '----------------------------------------------------------------------
        '   保険者ﾏｽﾀ(HOKN00)
        '----------------------------------------------------------------------
        w_SQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        '----------------------------------------------------------------------
        '   都道府県ﾏｽﾀ(TDFK00)
        '----------------------------------------------------------------------
        w_SQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        '----------------------------------------------------------------------
        '   状況F
        '----------------------------------------------------------------------
        w_SQL += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '月報一覧粗防止
        w_SQL += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        ' Each GENGO join picks the row whose SDATE to EDATE range contains the year start, the
        ' year-month, or wstuki, compared as yyyyMMdd strings. A left join yields nulls when no
        ' range matches, and a date covered by two rows would repeat every report row.
        w_SQL += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        w_SQL += " left join GENGO as gm3 on gm3.SDATE <= '" & wstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wstuki.ToString("yyyyMMdd") & "'"

        '----------------------------------------------------------------------
        '   条件設定
        '----------------------------------------------------------------------
        w_SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                & "  and   " & gikbn1.ToString & " = 0)" _
                & " or ( (select SEL from 保険者マスタ where " _
                & " TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1" _
                & "  and   " & gikbn1.ToString & "= 1))" _
                & "  and  tb1.HCD between 300 and 887"   ' 一覧表に合わせて修正 HCD = gHCD

        ' With gikbn1 at 0, the where clause above keeps only the session insurer; with 1, it
        ' keeps every insurer whose 保険者マスタ.SEL is 1. In both cases only HCD 300 to 887 passes, so
        ' a session insurer of 12 with gikbn1 at 0 returns no rows. Sorting by hcd orders the
        ' insurers in the report.
        w_SQL += " ORDER BY tb1.hcd "
        w_SQL += ";"

        Return w_SQL
    End Function
    ''' <summary>
    ''' The message is written straight into the response. Backslashes, single quotes and line
    ''' breaks in both arguments are escaped before they go into the alert string.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim msg As String

        msg = "<script language=javascript>"
        msg += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        msg += "<" & "/script>"
        ' Response.Write places the script wherever output currently stands; called from
        ' Page_Load, that is ahead of the page markup.
        Response.Write(msg)

    End Sub

End Class
