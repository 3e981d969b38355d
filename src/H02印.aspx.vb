' Builds a PDF report for one prefecture and year from the HENY02 table and writes it straight
' back as the page response. Page_Load copies the selection (year, processing month, prefecture,
' insurer, output kind) from the session parameter structure into the fields below. It then gets
' its query from Sql_Select_Set, runs it over ODBC, binds the first result table to the local RDLC
' report and renders it. Sql_Select_Set reads those same fields, so they must be filled before it
' is called, and a failure is shown through JMsgBox as a browser alert instead of the PDF.
Imports System.Web.Configuration
Imports Microsoft.Reporting.WebForms
Imports System.Data.SqlClient

Public Class H02印
    Inherits System.Web.UI.Page

    '変数設定()
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer       'IN   都道府県番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer           'IN   保険者番号
    Private gﾈﾝｹﾞﾂ As Date                   'IN   処理年月
    Private gﾈﾝﾄﾞ As Date                     'IN   年度
    Private gdiv As Integer                     'IN   画面
    Private gmenu As String                     'IN   Menu名

    'DropDownList1, 2に入っているもの
    Private gikbn1 As Integer                   'IN   出力区分1
    Private gikbn2 As Integer                   'IN   出力区分2
    Private gikbn3 As Integer                   'IN   出力区分3

    'TextBox1, 2に入っているもの
    Private gskbn1 As String                    'IN   指定区分1
    Private gskbn2 As String                    'IN   指定区分2
    Private gskbn3 As String                    'IN   指定区分3

    Private gchkkey As String

    Private gupdchk(8) As String

    Private cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim strFilename As String
        Dim objDb As OdbcDbIf
        Dim myDs As DataSet
        Dim myDs2 As ReportDataSource
        Dim strsql As String

        'Param情報
        If Session("Param") Is Nothing Then
            ' Without the session structure the user is sent to the login page with a timeout
            ' flag, and Redirect ends the request, so the copying below never runs against a
            ' missing structure.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        '引数セット'
        guserid = pm.guserid  'IN   ユーザー
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ 'IN   都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ        'IN   保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                    'IN   処理年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                      'IN   年度
        gdiv = pm.gdiv                          'IN   画面
        gmenu = pm.gmenu                        'IN   Menu名

        'DropDownList1, 2に入っているもの
        gikbn1 = pm.gikbn1                      'IN   出力区分1
        gikbn2 = pm.gikbn2                      'IN   出力区分2
        gikbn3 = pm.gikbn3                      'IN   出力区分3

        'TextBox1, 2に入っているもの
        gskbn1 = pm.gskbn1                      'IN   指定区分1
        gskbn2 = pm.gskbn2                      'IN   指定区分2
        gskbn3 = pm.gskbn3                      'IN   指定区分3

        ' The key is made by joining fixed-width pieces; for example, year 2020, month 2021-03,
        ' prefecture 5, insurer 12 and screen 1 give "2020" & "202103" & "05" & "012" & "01".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'RDLCファイルのパスを設定
        strFilename = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        objDb = New OdbcDbIf
        myDs = New DataSet("DataSet1") 'DataSet作成
        myDs2 = New ReportDataSource

        strsql = Sql_Select_Set()  'SQL作成

        Try
            objDb.Connect("kokuho")         'DB接続
            myDs = objDb.ExecuteSql3(strsql, -1)                    'SQL実行

            ' Reset drops any earlier report definition and data sources, so the single source
            ' added below is the only one bound.
            ReportViewer1.Reset()
            ' The RDLC file is looked up in the application's root folder, as resolved by MapPath.
            ReportViewer1.LocalReport.ReportPath = strFilename & "H02印.rdlc"  'RDLCファイル指定
            ' This name has to match the dataset name defined inside the RDLC file, or rendering
            ' finds no data for the report.
            myDs2.Name = "DataSet1"
            myDs2.Value = myDs.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(myDs2)

            'PDF出力
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            'Response Object にBodyにPDFを書き込む
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)

            '  DB切断
            objDb.Disconnect()
            myDs.Dispose()
            myDs2 = Nothing

            ' Response.End raises ThreadAbortException, and the empty Catch below swallows it, so
            ' a finished PDF is not followed by an error alert.
            Response.End()
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure writes an alert with the method name and message instead of the
            ' PDF, and the connection is still closed.
            Call JMsgBox("Page_Load", ex.Message)
            objDb.Disconnect()
        End Try
    End Sub
    Private Function Sql_Select_Set() As String

        Dim strsql As String
        strsql = ""
        strsql = "select "
        strsql += " tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.H0011 as tb1_H0011"
        strsql += ",tb1.H0021 as tb1_H0021"
        strsql += ",tb1.H0031 as tb1_H0031"
        strsql += ",tb1.H0041 as tb1_H0041"
        strsql += ",tb1.H0051 as tb1_H0051"
        strsql += ",tb1.H0061 as tb1_H0061"
        strsql += ",tb1.H0071 as tb1_H0071"
        strsql += ",tb1.H0081 as tb1_H0081"
        strsql += ",tb1.H0091 as tb1_H0091"
        strsql += ",tb1.H0101 as tb1_H0101"
        strsql += ",tb1.H0111 as tb1_H0111"
        strsql += ",tb1.H0121 as tb1_H0121"
        strsql += ",tb1.H0131 as tb1_H0131"
        strsql += ",tb1.H0141 as tb1_H0141"
        strsql += ",tb1.H0012 as tb1_H0012"
        strsql += ",tb1.H0022 as tb1_H0022"
        strsql += ",tb1.H0032 as tb1_H0032"
        strsql += ",tb1.H0042 as tb1_H0042"
        strsql += ",tb1.H0052 as tb1_H0052"
        strsql += ",tb1.H0062 as tb1_H0062"
        strsql += ",tb1.H0072 as tb1_H0072"
        strsql += ",tb1.H0082 as tb1_H0082"
        strsql += ",tb1.H0092 as tb1_H0092"
        strsql += ",tb1.H0102 as tb1_H0102"
        strsql += ",tb1.H0112 as tb1_H0112"
        strsql += ",tb1.H0122 as tb1_H0122"
        strsql += ",tb1.H0132 as tb1_H0132"
        strsql += ",tb1.H0142 as tb1_H0142"
        ' Four era labels, for two years before, one year before, the given year and one year
        ' after, are put into every row as constant columns, with spaces removed.
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strsql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        strsql += ", hm1.TNM as hm1_TNM"
        strsql += ", hm1.HNM as hm1_HNM"
        strsql += ", tm1.TNM as tm1_TNM"
        ' The insurer code shown is the old code when one greater than zero exists, else the
        ' current one, padded to three digits, so an old code of 5 gives "005".
        strsql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strsql += ", jm1.印刷F as jm1_印刷F"
        strsql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strsql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strsql += ", gm1.GENGO as gm1_GENGO"
        strsql += ", gm1.SDATE as gm1_SDATE"
        strsql += ", gm2.GENGO as gm2_GENGO"
        strsql += ", gm2.SDATE as gm2_SDATE"
        strsql += ", gm3.GENGO as gm3_GENGO"
        strsql += ", gm3.SDATE as gm3_SDATE"
        ' And binds tighter than Or, so insurers 1 to 299, 0 and 999 go back three months and all
        ' others two; a month of 2021-03 gives 2020-12 for insurer 100 and 2021-01 for insurer
        ' 350.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strsql += ",'" & stuki & "' as stuki"

        strsql += " from HENY02 as tb1"
        strsql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strsql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' For the year starting 2019-01-01 the era lookup uses the date five months later,
        ' 2019-06-01, instead of the year's start.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' The era joins compare dates as yyyyMMdd strings against SDATE and EDATE, giving the era
        ' of the processing month here and the era of the shifted month next.
        strsql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' With output kind 0 only the given insurer's rows match; with kind 1 every insurer whose
        ' master SEL is 1 matches; any other kind matches nothing. Either way only codes 300 to
        ' 887 are kept, so kind 0 with insurer 100 returns no rows.
        strsql += "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "' " _
                & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" _
                & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = 1 " & " and   " & gikbn1.ToString & "= 1))" _
                & "  and  tb1.HCD between 300 and 887"
        strsql += " ORDER BY tb1.hcd "
        strsql += ";"

        Return strsql
    End Function

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim strScript As String

        strScript = "<script language=javascript>"
        ' Both messages are escaped for a JavaScript string and joined by a newline inside one
        ' alert written to the page output.
        strScript += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        strScript += "<" & "/script>"
        Response.Write(strScript)
    End Sub

End Class
