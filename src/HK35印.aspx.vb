' Serves one report as a PDF. It checks for the session's "Param" structure and copies its values
' into page fields. It then builds a PostgreSQL-style query from those values and runs it over
' ODBC on "kokuho". The result is bound to the local report HK35印.rdlc, rendered to PDF and
' written straight to the response. A missing session redirects to login. Other failures show a
' JavaScript alert instead of a PDF.
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient


Public Class HK35印
    Inherits System.Web.UI.Page

    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer '対象外医療機関含む区分
    Dim gikbn2 As Integer '印刷時に改ページする区分
    Dim gikbn3 As Integer '不要
    Dim gskbn1 As String '不要
    Dim gskbn2 As String '不要
    Dim gskbn3 As String '不要
    Dim gchkkey As String
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Used only for GetWareki, which turns the fiscal-year dates into the era labels embedded in
    ''' the query.
    ''' </summary>
    Private cm As New ClsCommon
    ''' <summary>
    ''' Starts empty and is replaced by the session copy in Page_Load before any field is read.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without "Param" every g-field below would be meaningless, so the user is sent to the
        ' login page in timeout mode.
        If Session("Param") Is Nothing Then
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
        ' Fixed-width key. For example, NENDO 2023, NENGETSU 2023-05, TCD 3, HCD 45 and div 1 give
        ' "2023"+"202305"+"03"+"045"+"01" = "20232023050304501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' The .rdlc file is looked up in the application's root folder on disk.
        Dim strRptPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim odbc As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim RSDS As New Microsoft.Reporting.WebForms.ReportDataSource
        Dim strSql As String

        strSql = Sql_Select_Set()
        Try
            odbc.Connect("kokuho")
            ds = odbc.ExecuteSql3(strSql, -1)

            ' Reset clears any report definition and data sources left from an earlier load before
            ' the new path and source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = strRptPath & "HK35印.rdlc"
            ' This name must match the dataset name declared in the RDLC, or the report finds no
            ' data.
            RSDS.Name = "DataSet1"
            RSDS.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(RSDS)
            ' Only the format is given. The other arguments are passed as Nothing, so default
            ' device settings are used and the returned MIME type, encoding, extension, streams
            ' and warnings are discarded.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            Response.End()

        Catch tx As System.Threading.ThreadAbortException
            '単にResponse.End()で発生するエラーなので無視
        Catch ex As Exception
            ' The message is written into the page as a script. The Finally block still
            ' disconnects.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub

        Finally
            '後始末
            odbc.Disconnect()
            ' The Finally block runs on success, after Response.End's abort and on error, so the
            ' ODBC connection is always released.
            ds.Dispose()
            RSDS = Nothing
        End Try


    End Sub


    ''' <summary>
    ''' SQL文 ALL
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>RDLC HK35印.rdlc から参照されるデータセットを設定するクエリを作成</remarks>
    Private Function Sql_Select_Set() As String
        Dim wkstr As String = ""
        Dim wkstuki As Date

        wkstr = ""
        wkstr = "select "
        '返戻情報 
        wkstr = wkstr & " tb1.H0002 as tb1_H0002"
        wkstr = wkstr & ",tb1.H0003 as tb1_H0003"
        wkstr = wkstr & ",tb1.H0004 as tb1_H0004"
        wkstr = wkstr & ",tb1.H0031 as tb1_H0031"
        wkstr = wkstr & ",tb1.H0032 as tb1_H0032"
        wkstr = wkstr & ",tb1.H0033 as tb1_H0033"
        wkstr = wkstr & ",tb1.H0034 as tb1_H0034"
        wkstr = wkstr & ",tb1.H0151 as tb1_H0151"
        wkstr = wkstr & ",tb1.H0152 as tb1_H0152"
        wkstr = wkstr & ",tb1.H0153 as tb1_H0153"
        wkstr = wkstr & ",tb1.H0154 as tb1_H0154"
        wkstr = wkstr & ",tb1.NENDO as tb1_NENDO"
        wkstr = wkstr & ",tb1.TCD as tb1_TCD"
        wkstr = wkstr & ",tb1.HCD as tb1_HCD"
        wkstr = wkstr & ",tb1.H0091 as tb1_H0091"
        wkstr = wkstr & ",tb1.H0092 as tb1_H0092"
        wkstr = wkstr & ",tb1.H0093 as tb1_H0093"
        wkstr = wkstr & ",tb1.H0094 as tb1_H0094"
        wkstr = wkstr & ",tb1.H0121 as tb1_H0121"
        wkstr = wkstr & ",tb1.H0122 as tb1_H0122"
        wkstr = wkstr & ",tb1.H0123 as tb1_H0123"
        wkstr = wkstr & ",tb1.H0124 as tb1_H0124"
        wkstr = wkstr & ",tb1.H0011 as tb1_H0011"
        wkstr = wkstr & ",tb1.H0012 as tb1_H0012"
        wkstr = wkstr & ",tb1.H0013 as tb1_H0013"
        wkstr = wkstr & ",tb1.H0014 as tb1_H0014"
        wkstr = wkstr & ",tb1.H0021 as tb1_H0021"
        wkstr = wkstr & ",tb1.H0022 as tb1_H0022"
        wkstr = wkstr & ",tb1.H0023 as tb1_H0023"
        wkstr = wkstr & ",tb1.H0024 as tb1_H0024"
        wkstr = wkstr & ",tb1.H0041 as tb1_H0041"
        wkstr = wkstr & ",tb1.H0042 as tb1_H0042"
        wkstr = wkstr & ",tb1.H0043 as tb1_H0043"
        wkstr = wkstr & ",tb1.H0044 as tb1_H0044"
        wkstr = wkstr & ",tb1.H0111 as tb1_H0111"
        wkstr = wkstr & ",tb1.H0112 as tb1_H0112"
        wkstr = wkstr & ",tb1.H0113 as tb1_H0113"
        wkstr = wkstr & ",tb1.H0114 as tb1_H0114"
        wkstr = wkstr & ",tb1.H0081 as tb1_H0081"
        wkstr = wkstr & ",tb1.H0082 as tb1_H0082"
        wkstr = wkstr & ",tb1.H0083 as tb1_H0083"
        wkstr = wkstr & ",tb1.H0084 as tb1_H0084"
        wkstr = wkstr & ",tb1.H0131 as tb1_H0131"
        wkstr = wkstr & ",tb1.H0132 as tb1_H0132"
        wkstr = wkstr & ",tb1.H0133 as tb1_H0133"
        wkstr = wkstr & ",tb1.H0134 as tb1_H0134"
        wkstr = wkstr & ",tb1.H0101 as tb1_H0101"
        wkstr = wkstr & ",tb1.H0102 as tb1_H0102"
        wkstr = wkstr & ",tb1.H0103 as tb1_H0103"
        wkstr = wkstr & ",tb1.H0104 as tb1_H0104"
        wkstr = wkstr & ",tb1.H0161 as tb1_H0161"
        wkstr = wkstr & ",tb1.H0162 as tb1_H0162"
        wkstr = wkstr & ",tb1.H0163 as tb1_H0163"
        wkstr = wkstr & ",tb1.H0164 as tb1_H0164"
        wkstr = wkstr & ",tb1.H0171 as tb1_H0171"
        wkstr = wkstr & ",tb1.H0172 as tb1_H0172"
        wkstr = wkstr & ",tb1.H0173 as tb1_H0173"
        wkstr = wkstr & ",tb1.H0174 as tb1_H0174"
        wkstr = wkstr & ",tb1.H0181 as tb1_H0181"
        wkstr = wkstr & ",tb1.H0182 as tb1_H0182"
        wkstr = wkstr & ",tb1.H0183 as tb1_H0183"
        wkstr = wkstr & ",tb1.H0184 as tb1_H0184"
        ' This correlated subquery reads DIV from the insurer master for each row's TCD/HCD pair.
        wkstr = wkstr & ",(select DIV from 保険者マスタ where " & _
                        " TCD=tb1.TCD " & _
                        " and " & _
                        " HCD=tb1.HCD)" & _
                        " as DIV"

        '和暦
        wkstr = wkstr & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        wkstr = wkstr & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        wkstr = wkstr & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        wkstr = wkstr & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        '保険者マスタからのフィールド
        wkstr = wkstr & ", hm1.TNM as hm1_TNM"
        wkstr = wkstr & ", hm1.HNM as hm1_HNM"
        wkstr = wkstr & ", tm1.TNM as tm1_TNM"
        ' A former code is shown when oldhcd is positive; otherwise the current one is shown. Both
        ' are padded to three digits, so 45 becomes "045".
        wkstr = wkstr & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        '状況Ｆからのフィールド
        wkstr = wkstr & ", jm1.印刷F as jm1_印刷F"
        wkstr = wkstr & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        wkstr = wkstr & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        'GENGOマスタ
        wkstr = wkstr & ", gm1.GENGO as gm1_GENGO"
        wkstr = wkstr & ", gm1.SDATE as gm1_SDATE"
        wkstr = wkstr & ", gm2.GENGO as gm2_GENGO"
        wkstr = wkstr & ", gm2.SDATE as gm2_SDATE"
        wkstr = wkstr & ", gm3.GENGO as gm3_GENGO"
        wkstr = wkstr & ", gm3.SDATE as gm3_SDATE"
        ' VB's And binds tighter than Or, so the shorter offset applies for codes 1–299, 0 or 999.
        ' For example, with NENGETSU 2023-05-01, HCD 100 gives 2023-02-01 and HCD 350 gives
        ' 2023-03-01.
        wkstuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date goes in as a literal using the server's default Date-to-string format.
        wkstr = wkstr & ",'" & wkstuki & "' as stuki"
        ' Builds the H0004 date in era form. Its year is the H0004 year minus the number read from
        ' gg1.SDATE, plus one. If that number is 2019, then 2023-05-07 gives the era name followed
        ' by 5年5月7日.
        wkstr = wkstr & ", (gg1.GENGO || to_number(to_char(tb1.H0004,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0004,'MM'),'99') || '月' || to_number(to_char(tb1.H0004,'DD'),'99') || '日') AS GH0004"
        '
        wkstr = wkstr & " from HENK032 as tb1"
        '保険者マスタ
        wkstr = wkstr & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        wkstr = wkstr & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        '状況F
        wkstr = wkstr & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        '和暦マスタ
        wkstr = wkstr & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        wkstr = wkstr & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        wkstr = wkstr & " left join GENGO as gm3 on gm3.SDATE <= '" & wkstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wkstuki.ToString("yyyyMMdd") & "'"
        wkstr = wkstr & " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0004,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0004,'YYYYMMDD')"
        '
        wkstr = wkstr & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                        " and " & _
                        " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                        " and " & _
                        " " & _
                        "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
                        " and " & _
                        "  " & gikbn1.ToString & " = 0) " & _
                        "or ( " & _
                        "(select SEL from 保険者マスタ where " & _
                        " TCD = tb1.TCD " & _
                        " and " & _
                        " HCD = tb1.HCD" & _
                        ") " & _
                        " = 1 " & _
                        " and " & _
                        "  " & gikbn1.ToString & "= 1))" & _
                        " " & _
                        " and " & _
                        " tb1.HCD between 300 and 887"
        ' Ordering by insurer code sets the order in which the report lists rows.
        wkstr = wkstr & " ORDER BY tb1.hcd "
        wkstr = wkstr & ";"
        Sql_Select_Set = wkstr
    End Function

    'JavaScriptのalertでメッセージボックスを表示するための関数
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim wkstr As String
        wkstr = "<script language=javascript>"
        wkstr = wkstr & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        wkstr = wkstr & "</script>"
        Response.Write(wkstr)
    End Sub
End Class
