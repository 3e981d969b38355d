' Renders a PDF report of the rows in HENY08011A for one year, prefecture code and selection,
' using the local RDLC report H0701Z印.rdlc, and writes it straight into the HTTP response.
' Page_Load takes its filter values from the Param_Struct kept in the session, asks Sql_Select_Set
' for the SQL text, runs it over the "kokuho" ODBC connection, binds the first result table to
' ReportViewer1 and renders it. Sql_Select_Set reads only the page fields that Page_Load has
' already filled, so it must run after them. JMsgBox reports any failure to the browser.
Imports Microsoft.Reporting.WebForms
Public Class H0701Z印
    Inherits System.Web.UI.Page
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ, gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String     '---2015/03/01
    Dim gikbn1, gikbn2, gikbn3 As Integer
    Dim gskbn1, gskbn2, gskbn3 As String
    Dim gupdchk(8) As String
    Dim gchkkey As String
    Dim cm As New ClsCommon           '共通クラス
    Dim pm As New ClsCommon.Param_Struct    'パラメータ構造体

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session.Item("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Response.Redirect with only a URL ends the response, so the field copies below run
            ' only when a Param_Struct is present.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid        'ユーザＩＤ
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ      '--2013/03/05 
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv            '---2014/02/17　
        gmenu = pm.gmenu            '---2015/03/01
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' The key is built from fixed-width parts: 4 year digits, 6 year-month digits, then 2, 3
        ' and 2 zero-padded digits. For example, codes 7, 5 and 1 give "07", "005" and "01", so
        ' the key is always 17 characters long.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        ' The application root is mapped to a disk folder, so H0701Z印.rdlc must sit in that root.
        Dim RptPath As String = Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim odb As New OdbcDbIf
        Dim dtSet As New DataSet("DataSet1")
        Dim rptds As New ReportDataSource
        Dim rsql As String
        rsql = Sql_Select_Set()
        Try
            odb.Connect("kokuho")
            ' Only Tables(0) of the returned DataSet is given to the report below.
            dtSet = odb.ExecuteSql3(rsql, -1)

            '【レポートの設定】--------------------------
            '「レポートビューア」コントロールのクリア
            Me.ReportViewer1.Reset()
            ' Reset clears the viewer's earlier report and data sources, so the single DataSource
            ' added below is the only one bound.
            Me.ReportViewer1.LocalReport.ReportPath = RptPath & "H0701Z印.rdlc"
            ' This name must match the dataset name used inside the RDLC, or the report finds no
            ' data.
            rptds.Name = "DataSet1"           'レポートで使用するデータセット名
            rptds.Value = dtSet.Tables(0)
            '「レポートビューア」コントロールに「ReportDataSource」オブジェクトを割り当てる
            ReportViewer1.LocalReport.DataSources.Add(rptds)

            'PDFファイルを作成する
            Dim mimeType, encoding, fileNameExtension As String
            ' With no device info, Render uses the default PDF page settings and returns the whole
            ' file as one byte array.
            Dim htmlFragmentWarnings() As Microsoft.Reporting.WebForms.Warning = Nothing

            '出力の形式をPDFに設定
            Dim bytes As Byte() = Me.ReportViewer1.LocalReport.Render(
                    "PDF",
                    Nothing,
                    mimeType, encoding, fileNameExtension, Nothing, htmlFragmentWarnings)

            ' Only the raw PDF bytes are written, with no file-name header, so the browser handles
            ' the content as an inline PDF.
            Response.ContentType = "Application/pdf"     'ファイル出力MIMEタイプの指定

            'ファイル出力
            Response.BinaryWrite(bytes)
            ' Response.End stops the thread with ThreadAbortException, which the first Catch
            ' absorbs so that it is not reported as an error.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException
            'これでOK
        Catch ex As Exception
            ' Other failures reach the user as a script alert written into the response; Finally
            ' still closes the connection.
            JMsgBox("Page_Load", ex.Message)
        Finally
            odb.Disconnect()
            dtSet.Dispose()
            rptds = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds one SELECT as plain text with the filter values written in as literals. It reads
    ''' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1 from the page fields.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim rSQL As String = ""

        rSQL = "select "
        rSQL += " tb1.NENDO as tb1_NENDO"
        rSQL += ",tb1.TCD as tb1_TCD"
        rSQL += ",tb1.HCD as tb1_HCD"
        rSQL += ",tb1.H2171 as tb1_H2171"
        rSQL += ",tb1.H2173 as tb1_H2173"
        rSQL += ",tb1.H2177 as tb1_H2177"
        rSQL += ",tb1.H204001 as tb1_H204001"
        rSQL += ",tb1.H204002 as tb1_H204002"
        rSQL += ",tb1.H204003 as tb1_H204003"
        rSQL += ",tb1.H204004 as tb1_H204004"
        rSQL += ",tb1.H204005 as tb1_H204005"
        rSQL += ",tb1.H204006 as tb1_H204006"
        rSQL += ",tb1.H204007 as tb1_H204007"
        rSQL += ",tb1.H204008 as tb1_H204008"
        rSQL += ",tb1.H204009 as tb1_H204009"
        rSQL += ",tb1.H204101 as tb1_H204101"
        rSQL += ",tb1.H204102 as tb1_H204102"
        rSQL += ",tb1.H204103 as tb1_H204103"
        rSQL += ",tb1.H204104 as tb1_H204104"
        rSQL += ",tb1.H204105 as tb1_H204105"
        rSQL += ",tb1.H204106 as tb1_H204106"
        rSQL += ",tb1.H204107 as tb1_H204107"
        rSQL += ",tb1.H204108 as tb1_H204108"
        rSQL += ",tb1.H204109 as tb1_H204109"
        rSQL += ",tb1.H204301 as tb1_H204301"
        rSQL += ",tb1.H204302 as tb1_H204302"
        rSQL += ",tb1.H204303 as tb1_H204303"
        rSQL += ",tb1.H204304 as tb1_H204304"
        rSQL += ",tb1.H204305 as tb1_H204305"
        rSQL += ",tb1.H204306 as tb1_H204306"
        rSQL += ",tb1.H204307 as tb1_H204307"
        rSQL += ",tb1.H204308 as tb1_H204308"
        rSQL += ",tb1.H204309 as tb1_H204309"
        rSQL += ",tb1.H204601 as tb1_H204601"
        rSQL += ",tb1.H204602 as tb1_H204602"
        rSQL += ",tb1.H204603 as tb1_H204603"
        rSQL += ",tb1.H204604 as tb1_H204604"
        rSQL += ",tb1.H204605 as tb1_H204605"
        rSQL += ",tb1.H204606 as tb1_H204606"
        rSQL += ",tb1.H204607 as tb1_H204607"
        rSQL += ",tb1.H204608 as tb1_H204608"
        rSQL += ",tb1.H204609 as tb1_H204609"
        rSQL += ",tb1.H204701 as tb1_H204701"
        rSQL += ",tb1.H204702 as tb1_H204702"
        rSQL += ",tb1.H204703 as tb1_H204703"
        rSQL += ",tb1.H204704 as tb1_H204704"
        rSQL += ",tb1.H204705 as tb1_H204705"
        rSQL += ",tb1.H204706 as tb1_H204706"
        rSQL += ",tb1.H204707 as tb1_H204707"
        rSQL += ",tb1.H204708 as tb1_H204708"
        rSQL += ",tb1.H204709 as tb1_H204709"
        rSQL += ",tb1.H204201 as tb1_H204201"
        rSQL += ",tb1.H204202 as tb1_H204202"
        rSQL += ",tb1.H204203 as tb1_H204203"
        rSQL += ",tb1.H204204 as tb1_H204204"
        rSQL += ",tb1.H204205 as tb1_H204205"
        rSQL += ",tb1.H204206 as tb1_H204206"
        rSQL += ",tb1.H204207 as tb1_H204207"
        rSQL += ",tb1.H204208 as tb1_H204208"
        rSQL += ",tb1.H204209 as tb1_H204209"
        '元号2年前（国保総合システムより追加）
        rSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        '元号1年前（国保総合システムより追加）
        rSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        '元号（国保総合システムより追加）
        rSQL += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        '元号1年後（国保総合システムより追加）
        rSQL += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        rSQL += ", hm1.TNM as hm1_TNM"
        rSQL += ", hm1.HNM as hm1_HNM"
        rSQL += ", tm1.TNM as tm1_TNM"
        ' A positive oldhcd takes the place of hcd, and both are padded to three digits; for
        ' example, oldhcd 12 gives "012".
        rSQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        rSQL += ", jm1.印刷F as jm1_印刷F"
        rSQL += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        rSQL += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        rSQL += ", gm1.GENGO as gm1_GENGO"
        rSQL += ", gm1.SDATE as gm1_SDATE"
        rSQL += ", gm2.GENGO as gm2_GENGO"
        rSQL += ", gm2.SDATE as gm2_SDATE"
        rSQL += ", gm3.GENGO as gm3_GENGO"
        rSQL += ", gm3.SDATE as gm3_SDATE"
        ' In VB, And binds tighter than Or, so codes 1–299, 0 and 999 go back three months and any
        ' other code goes back two. For example, code 150 with a month-6 gﾈﾝｹﾞﾂ gives month 3,
        ' while code 400 gives month 4.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date becomes text through the default Date-to-String conversion, so its format
        ' follows the server culture.
        rSQL += ",'" & stuki & "' as stuki"

        rSQL += " from HENY08011A as tb1"
        rSQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        rSQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only 状況F rows with DIV 'H' join, so rows with no matching status row keep null jm1
        ' columns.
        rSQL += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        '元号マスタ　gm1:年度から取得　gm2:月度から取得　gm3:最終期限月を取得
        If gﾈﾝﾄﾞ = "2019/01/01" Then        '元号マスタ　gm1:年度から取得（2019/01/01対応）
            ' For this one gﾈﾝﾄﾞ value, the era lookup date is moved five months forward before
            ' matching GENGO.
            rSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            rSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' SDATE and EDATE are compared as yyyyMMdd strings, and for equal-length digit strings
        ' text order matches date order.
        rSQL += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        rSQL += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"


        ' If gikbn1 is 0, only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are returned. If gikbn1 is 1,
        ' rows whose 保険者マスタ SEL is 1 are returned. Any other value returns no rows. Both cases are
        ' also limited to HCD 300–887.
        rSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                & "  and   " & gikbn1.ToString() & " = 0)" _
                & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
                & " and  HCD = tb1.HCD)" _
                & "  = 1  and   " & gikbn1.ToString() & "= 1))" _
                & "  and  tb1.HCD between 300 and 887"

        rSQL += " ORDER BY tb1.hcd "
        rSQL += ";"

        Return rSQL

    End Function

    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        Dim msg As String = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks in both texts, and the literal \n
        ' puts them on separate lines in the alert.
        msg &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        msg &= "<" & "/script>"

        Response.Write(msg)

    End Sub

End Class
