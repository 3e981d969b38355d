' Renders a PDF report for the session's prefecture, insurer and year and sends it as the whole
' response. Page_Load copies the session Param_Struct into fields. Sql_Select_Set builds one
' SELECT from those fields, joining HENY111 to the master, status and GENGO tables, and the result
' table feeds H1001印.rdlc through ReportViewer1's local report. Response.End stops the page after
' the bytes are written; its ThreadAbortException is caught and ignored, while any other error is
' shown through JMsgBox.
Imports System.Data.Odbc
Imports System.Web
Imports Microsoft.Reporting.WebForms
Public Class H1001印
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents ReportViewer1 As Global.Microsoft.Reporting.WebForms.ReportViewer
    Protected WithEvents ObjectDataSource1 As Global.System.Web.UI.WebControls.ObjectDataSource
    Protected WithEvents DummySubmitButton As Global.System.Web.UI.WebControls.Button

    ' グローバル変数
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

    Dim gchkkey As String
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon

    Dim pm As New ClsCommon.Param_Struct


    ' SQLステートメント作成
    Private Function Sql_Select_Set() As String

        Dim pSql As String

        pSql = ""

        pSql = "select "
        ' HENY111F11
        pSql &= " tb1.H0111 as tb1_H0111"
        pSql &= ",tb1.H0134 as tb1_H0134"
        pSql &= ",tb1.NENDO as tb1_NENDO"
        pSql &= ",tb1.TCD as tb1_TCD"
        pSql &= ",tb1.HCD as tb1_HCD"
        pSql &= ",tb1.H0112 as tb1_H0112"
        pSql &= ",tb1.H0113 as tb1_H0113"
        pSql &= ",tb1.H0121 as tb1_H0121"
        pSql &= ",tb1.H0122 as tb1_H0122"
        pSql &= ",tb1.H0123 as tb1_H0123"
        pSql &= ",tb1.H0131 as tb1_H0131"
        pSql &= ",tb1.H0132 as tb1_H0132"
        pSql &= ",tb1.H0133 as tb1_H0133"
        pSql &= ",tb1.H0135 as tb1_H0135"
        pSql &= ",tb1.H0211 as tb1_H0211"
        pSql &= ",tb1.H0212 as tb1_H0212"
        pSql &= ",tb1.H0213 as tb1_H0213"
        pSql &= ",tb1.H0221 as tb1_H0221"
        pSql &= ",tb1.H0222 as tb1_H0222"
        pSql &= ",tb1.H0223 as tb1_H0223"
        pSql &= ",tb1.H0231 as tb1_H0231"
        pSql &= ",tb1.H0232 as tb1_H0232"
        pSql &= ",tb1.H0233 as tb1_H0233"
        pSql &= ",tb1.H0235 as tb1_H0235"
        pSql &= ",tb1.H0311 as tb1_H0311"
        pSql &= ",tb1.H0312 as tb1_H0312"
        pSql &= ",tb1.H0313 as tb1_H0313"
        pSql &= ",tb1.H0321 as tb1_H0321"
        pSql &= ",tb1.H0322 as tb1_H0322"
        pSql &= ",tb1.H0323 as tb1_H0323"
        pSql &= ",tb1.H0331 as tb1_H0331"
        pSql &= ",tb1.H0332 as tb1_H0332"
        pSql &= ",tb1.H0333 as tb1_H0333"
        pSql &= ",tb1.H0335 as tb1_H0335"
        pSql &= ",tb1.H0411 as tb1_H0411"
        pSql &= ",tb1.H0412 as tb1_H0412"
        pSql &= ",tb1.H0413 as tb1_H0413"
        pSql &= ",tb1.H0421 as tb1_H0421"
        pSql &= ",tb1.H0422 as tb1_H0422"
        pSql &= ",tb1.H0423 as tb1_H0423"
        pSql &= ",tb1.H0431 as tb1_H0431"
        pSql &= ",tb1.H0432 as tb1_H0432"
        pSql &= ",tb1.H0433 as tb1_H0433"
        pSql &= ",tb1.H0435 as tb1_H0435"
        pSql &= ",tb1.H0511 as tb1_H0511"
        pSql &= ",tb1.H0512 as tb1_H0512"
        pSql &= ",tb1.H0513 as tb1_H0513"
        pSql &= ",tb1.H0521 as tb1_H0521"
        pSql &= ",tb1.H0522 as tb1_H0522"
        pSql &= ",tb1.H0523 as tb1_H0523"
        pSql &= ",tb1.H0531 as tb1_H0531"
        pSql &= ",tb1.H0532 as tb1_H0532"
        pSql &= ",tb1.H0533 as tb1_H0533"
        pSql &= ",tb1.H0535 as tb1_H0535"

        pSql &= ",tb1.H0051 as tb1_H0051"
        pSql &= ",tb1.H0052 as tb1_H0052"
        pSql &= ",tb1.H0053 as tb1_H0053"
        pSql &= ",tb1.H0061 as tb1_H0061"
        pSql &= ",tb1.H0062 as tb1_H0062"
        pSql &= ",tb1.H0063 as tb1_H0063"
        pSql &= ",tb1.H0071 as tb1_H0071"
        pSql &= ",tb1.H0072 as tb1_H0072"
        pSql &= ",tb1.H0073 as tb1_H0073"

        pSql &= ",tb1.H0234 as tb1_H0234"
        pSql &= ",tb1.H0334 as tb1_H0334"
        pSql &= ",tb1.H0434 as tb1_H0434"
        pSql &= ",tb1.H0534 as tb1_H0534"

        ' Four era labels, from two years before gﾈﾝﾄﾞ to one year after it, are computed in VB,
        ' stripped of spaces and selected as constant columns, so every row carries the same
        ' labels.
        pSql &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        pSql &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        pSql &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        pSql &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' 保険者マスタ
        pSql &= ", hm1.TNM as hm1_TNM"
        pSql &= ", hm1.HNM as hm1_HNM"

        ' 都道府県ﾏｽﾀ
        pSql &= ", tm1.TNM as tm1_TNM"

        ' 保険者マスタ
        pSql &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' 状況F
        pSql &= ", jm1.印刷F as jm1_印刷F"
        pSql &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        pSql &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' 元号マスタ(1)
        pSql &= ", gm1.GENGO as gm1_GENGO"
        pSql &= ", gm1.SDATE as gm1_SDATE"

        ' 元号マスタ(2)
        pSql &= ", gm2.GENGO as gm2_GENGO"
        pSql &= ", gm2.SDATE as gm2_SDATE"

        ' 元号マスタ(3)
        pSql &= ", gm3.GENGO as gm3_GENGO"
        pSql &= ", gm3.SDATE as gm3_SDATE"

        '過年度の時は３か月前を指定する
        Dim wstuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 _
                                 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 _
                                 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' In VB, And binds tighter than Or, so wstuki is three months before gﾈﾝｹﾞﾂ when
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 1 to 299 or 999, and two months before otherwise; for example, 350
        ' gives two months back. IIf evaluates both DateAdd calls and returns an Object that is
        ' converted to Date.
        pSql &= ",'" & wstuki & "' as stuki"

        ' FROM
        pSql &= " from HENY111 as tb1"

        ' 保険者番号マスタ
        pSql &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"

        ' 都道府県ﾏｽﾀ
        pSql &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' 状況Ｆ
        pSql &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD" _
         & " and jm1.DIV='H'"

        ' Only for this one gﾈﾝﾄﾞ, the era lookup date moves five months forward, so gm1 takes the
        ' era in force at that later date rather than on gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '特別対応  2019/01/01をはさんで、4月にすると「令和」になる
            pSql &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            pSql &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each GENGO join matches the row whose SDATE to EDATE range contains the date. This works
        ' as a text comparison because yyyyMMdd strings sort in date order.
        pSql &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        pSql &= " left join GENGO as gm3 on gm3.SDATE <= '" & wstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wstuki.ToString("yyyyMMdd") & "'"

        ' WHEAR
        pSql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        pSql &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        pSql &= " and  ("
        ' gikbn1 is written in as a constant. A value of 0 keeps only the row whose HCD equals
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 keeps every HCD whose 保険者マスタ SEL is 1, and any other value matches
        ' nothing. The subquery must return at most one row per TCD and HCD.
        pSql &= "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString & " = 0) "
        pSql &= "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " '単一
        pSql &= " and   " & gikbn1.ToString & "= 1)) "
        ' The HCD range applies to both branches of the OR, so the single-insurer case also
        ' returns nothing outside 300 to 887.
        pSql &= " and  tb1.HCD between 300 and 887"

        pSql &= " ORDER BY tb1.hcd "


        pSql &= ";"

        Return pSql

    End Function

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim pPath As String

        ' With no Param in session the user goes to the login page with mode=timeout; Redirect
        ' ends the request before pm is read.
        If Session("Param") Is Nothing Then

            Response.Redirect("../KLKYO/login.aspx?mode=timeout")

        Else

            pm = Session.Item("Param")

        End If

        guserid = pm.guserid                    ' ﾕｰｻﾞｰID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ      ' 都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ          ' 保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                      ' 年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                        ' 年度
        gdiv = pm.gdiv
        gmenu = pm.gmenu                        ' ﾒﾆｭｰ遷移元

        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3

        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' The key joins fixed-width parts: four-digit year, yyyyMM, two-digit TCD, three-digit HCD
        ' and two-digit gdiv. For example, TCD 5, HCD 301 and gdiv 1 end the key with 0530101.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") &
                  gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") &
                  gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") &
                  gdiv.ToString("d2")

        ' 物理パス取得
        pPath = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim dbAccess As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rds As New ReportDataSource
        Dim pSql As String
        pSql = Sql_Select_Set()

        Try
            dbAccess.Connect("kokuho")
            ' The query's DataSet replaces the empty one created above, and only its first table
            ' is passed to the report.
            ds = dbAccess.ExecuteSql3(pSql, -1)

            ' Reset clears any earlier report definition before the path and data source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = pPath & "H1001印.rdlc"
            ' This name has to match the dataset name the rdlc expects, or rendering fails.
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF")
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException. The empty Catch before the general one
            ' keeps it from being shown as an error; with the order reversed, the general Catch
            ' would take it.
            Response.End()

        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception

            ' Reached only when the query or rendering fails, so the alert goes out in place of
            ' the PDF.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs after Response.End too. If Connect fails, ds is still the empty DataSet created
            ' above, so Dispose always has an object.
            dbAccess.Disconnect()
            ds.Dispose()
            rds = Nothing
        End Try

    End Sub

    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        Dim oMsg As String

        oMsg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and line breaks in both parts, and
        ' the literal \n between them becomes a line break in the alert.
        oMsg = oMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        oMsg = oMsg & "</script>"

        ' The script is written straight to the output, ahead of the page markup.
        Response.Write(oMsg)

    End Sub

End Class
